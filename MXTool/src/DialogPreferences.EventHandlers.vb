' Handles the events of the preferences dialog. These cover validating and saving settings on
' close, enabling email fields, picking folders, sending a test email and editing the allergens
' grid. On an OK close the email details, the port range and the two backup folders are checked in
' turn. The first failure cancels the close, switches to the matching tab and focuses the control
' at fault, and SaveSettings runs only when all checks pass. The allergen handlers share
' m_Allergens and m_DeletedAllergens and keep read-only rows from being edited or deleted, while
' m_IsLoading is raised during a defaults reset and each tab switch.
Imports System.ComponentModel
Imports System.IO
Imports log4net
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports System.Threading
Imports System.Globalization
Imports GalleNix
Imports Database
Imports Database.Allergens
Imports Localisation
Imports DevExpress.XtraEditors.Controls

Partial Public Class DialogPreferences
  Inherits DevExpress.XtraEditors.XtraForm

#Region " Constants "

  ''' <summary>
  ''' Field name of the allergen column whose edits are checked for duplicate names in
  ''' ValidatingEditor.
  ''' </summary>
  Private Const STR_NAME As String = "Name"
  ''' <summary>
  ''' Field name of the grouping column; CustomDrawGroupRow replaces the caption of groups built on
  ''' this column.
  ''' </summary>
  Private Const STR_READONLY As String = "ReadOnly"

#End Region

#Region " Member Variables "

#End Region

#Region " Controls "

#End Region

#Region " Methods - Events "

  ''' <summary>
  ''' Validation happens only when DialogResult is OK; each failed check sets e.Cancel and returns
  ''' early, so later checks and SaveSettings never run for that attempt, while Finally restores the
  ''' cursor on every path.
  ''' </summary>
  Private Sub DialogPreferences_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

    Try

      Me.Cursor = Cursors.WaitCursor

      If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then

        ' Index 1 of the email-type combo is the case treated as SMTP here.
        If ComboBoxEdit_EmailType.SelectedIndex = 1 Then
          ' The prompt appears only when a client is entered but the address or port is missing; a
          ' blank client skips it, and any answer other than Yes keeps the dialog open on the
          ' Email tab.
          If (TextEdit_SMTPClient.EditValue <> "" AndAlso (TextEdit_SMTPEmailAddress.EditValue = "" Or TextEdit_SMTPPort.EditValue = Nothing)) Then

            If ABMessageBox.Show("You have selected SMTP Mail, but not supplied all the details. Are you sure you want to continue without correctly configuring these settings?", "Missing Details", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) <> System.Windows.Forms.DialogResult.Yes Then
              XtraTabPage_Email.Focus()
              xtraTabControl_Prefs.SelectedTabPage = XtraTabPage_Email
              e.Cancel = True
              Return
            End If
          End If

          ' Unlike the SMTP prompt above, missing credentials are a hard stop with no option to
          ' continue.
          If CheckEdit_Authenticate.Checked AndAlso (TextEdit_UserName.EditValue = "" Or TextEdit_Password.EditValue = "") Then
            XtraTabPage_Email.Focus()
            ABMessageBox.Show("You have selected authentication, but not supplied all the details", "Missing Details", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
            Return
          End If
        End If

        ' Rejects a range whose start is equal to or above its end, such as start 5000 and end
        ' 5000.
        If SpinEdit_StartPort.EditValue >= SpinEdit_EndPort.EditValue Then
          ABMessageBox.Show("Start port number must be greater than end port number.", "Invalid port numbers", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          xtraTabControl_Prefs.SelectedTabPage = XtraTabPage_Communications
          SpinEdit_StartPort.Focus()
          e.Cancel = True
          Return
        ElseIf (SpinEdit_EndPort.EditValue - SpinEdit_StartPort.EditValue) < 9 Then
          ABMessageBox.Show("The specified range of ports is too small. Please specify a range that allows at least 10 drivers to be run in paralell.", "Invalid port numbers", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          xtraTabControl_Prefs.SelectedTabPage = XtraTabPage_Communications
          SpinEdit_EndPort.Focus()
          e.Cancel = True
          Return
        End If

        ' Creates the folder if it is absent; any exception from the check or creation, such as an
        ' invalid path, is logged and cancels the close on the Totals tab.
        Try
          If Not System.IO.Directory.Exists(CStr(ButtonEdit_BackupLocation.EditValue)) Then
            System.IO.Directory.CreateDirectory(CStr(ButtonEdit_BackupLocation.EditValue))
          End If
        Catch ex As Exception
          m_Logger.Warn(ex)
          ABMessageBox.Show("The specified directory cannot be used, pleace correct it and try again.", "Invalid directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          e.Cancel = True
          xtraTabControl_Prefs.SelectedTabPage = XtraTabPage_Totals
          ButtonEdit_BackupLocation.Focus()
          Return
        End Try

        ' Same check for the automatic backup folder; it runs only after the manual backup folder
        ' has passed.
        Try
          If Not System.IO.Directory.Exists(CStr(ButtonEdit_AutoBackupLocation.EditValue)) Then
            System.IO.Directory.CreateDirectory(CStr(ButtonEdit_AutoBackupLocation.EditValue))
          End If
        Catch ex As Exception
          m_Logger.Warn(ex)
          ABMessageBox.Show("The specified directory cannot be used, pleace correct it and try again.", "Invalid directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          e.Cancel = True
          xtraTabControl_Prefs.SelectedTabPage = XtraTabPage_Totals
          ButtonEdit_AutoBackupLocation.Focus()
          Return
        End Try

        ' Look for any changes to the log level
        SaveSettings()

        ' The combo index is cast straight to the logging enum, so the combo items must follow the
        ' enum's order; unlike language, the new level is applied immediately.
        If ComboBoxEdit_LoggingLevel.SelectedIndex <> m_PreviousLoggingLevel Then
          GalleNix.Common.SetLoggingLevel(CType(ComboBoxEdit_LoggingLevel.SelectedIndex, GalleNix.Common.Log4NetLoggingLevelEnum))
        End If

        ' Language and trial changes are saved but only take effect after a restart, so the user
        ' is told instead of anything being reloaded.
        If ComboBoxEdit_UILanguage.EditValue <> m_PreviousLanguage Then
          ABMessageBox.Show("Please restart the application to apply the change to the language.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Compares the setting as saved by SaveSettings with the value captured before editing.
        If My.Settings.App_AllowMXBProTrial <> m_PreviousMXBProTrial Then
          ABMessageBox.Show("Please restart the application to apply the change to enable/disable the MXBusines Pro trial.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

      Else

        ' AreValuesChanged returns True, so every non-OK close asks for confirmation. Yes reloads
        ' the stored settings through RefreshSettings and discards edits, while No cancels the
        ' close.
        If AreValuesChanged() Then
          If ABMessageBox.Show("Are you sure you want to cancel any changes?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            MXSettings.RefreshSettings()
          Else

            e.Cancel = True

          End If
        End If

      End If

    Finally

      Me.Cursor = Cursors.Default

    End Try

  End Sub

  ''' <summary>
  ''' Suppresses typed spaces in the SMTP address; text pasted in is not filtered by this handler.
  ''' </summary>
  Private Sub TextEdit_SMTPEmailAddress_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextEdit_SMTPEmailAddress.KeyPress

    Dim KeyChar As String = e.KeyChar.ToString

    If KeyChar = " " Then
      e.Handled = True
    Else
      e.Handled = False
    End If

  End Sub

  ''' <summary>
  ''' Reset restores the default values in MXSettings, then GetSettings repopulates the controls,
  ''' with m_IsLoading True while they are refilled.
  ''' </summary>
  Private Sub SimpleButton_SetToDefault_Click(sender As Object, e As EventArgs) Handles SimpleButton_SetToDefault.Click

    Try

      ' Ask the user if they are sure
      If ABMessageBox.Show("Do you want to restore the default settings?", "Default", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
        m_IsLoading = True

        MXSettings.Reset()

        ' Get the new settings
        GetSettings()

        m_IsLoading = False
      End If

    Catch ex As Exception
      m_Logger.Error(ex)
      Dialog_Exception.ShowDialog(ex, False, False)
    End Try

  End Sub

  ''' <summary>
  ''' m_IsLoading stays True from the moment the page starts changing until SelectedPageChanged
  ''' fires.
  ''' </summary>
  Private Sub xtraTabControl_Prefs_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles xtraTabControl_Prefs.SelectedPageChanging
    m_IsLoading = True
  End Sub

  Private Sub xtraTabControl_Prefs_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtraTabControl_Prefs.SelectedPageChanged
    m_IsLoading = False
  End Sub

  ''' <summary>
  ''' Matches on the displayed text "SMTP"; any other email type disables the SMTP editors and their
  ''' layout group.
  ''' </summary>
  Private Sub ComboBoxEdit_EmailType_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit_EmailType.SelectedValueChanged

    If ComboBoxEdit_EmailType.Text = "SMTP" Then
      TextEdit_SMTPClient.Enabled = True
      TextEdit_SMTPEmailAddress.Enabled = True
      TextEdit_SMTPPort.Enabled = True
      LayoutControlGroup_SMTP.Enabled = True
    Else
      TextEdit_SMTPClient.Enabled = False
      TextEdit_SMTPEmailAddress.Enabled = False
      TextEdit_SMTPPort.Enabled = False
      LayoutControlGroup_SMTP.Enabled = False
    End If

  End Sub

  ''' <summary>
  ''' Credentials are editable only while authentication is checked, matching the validations, which
  ''' check them only in that case.
  ''' </summary>
  Private Sub CheckEdit_Authenticate_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit_Authenticate.CheckedChanged

    TextEdit_UserName.Enabled = CheckEdit_Authenticate.Checked
    TextEdit_Password.Enabled = CheckEdit_Authenticate.Checked

  End Sub

  ''' <summary>
  ''' SelectedIndex indexes MXSettings.DriverLoggingLevels, so the combo items must follow that
  ''' list's order; the comparison ignores case, and the message only informs without reverting the
  ''' choice.
  ''' </summary>
  Private Sub ComboBoxEdit_DriverLogging_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit_DriverLogging.EditValueChanged

    If MXSettings.DriverLoggingLevels(ComboBoxEdit_DriverLogging.SelectedIndex).ToUpperInvariant = "ALWAYS" Then
      ABMessageBox.Show("Setting the driver logging level to ALWAYS should only be used when investigating an issue as it can cause performance degradation during communications.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  ''' <summary>
  ''' One handler serves three folder editors; the sender decides which one receives the chosen
  ''' path, and cancelling the browser leaves its value unchanged.
  ''' </summary>
  Private Sub ButtonEdit_TotalsArchiveLocation_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit_TotalsArchiveLocation.ButtonClick, ButtonEdit_BackupLocation.ButtonClick, ButtonEdit_AutoBackupLocation.ButtonClick

    Try

      Dim selectFolderButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit)

      If FolderBrowserDialog_Location.ShowDialog = System.Windows.Forms.DialogResult.OK Then
        selectFolderButtonEdit.EditValue = FolderBrowserDialog_Location.SelectedPath
      End If

    Catch ex As Exception
      m_Logger.Error(ex)
      Dialog_Exception.ShowDialog(ex, False, False)
    End Try

  End Sub

  ''' <summary>
  ''' SendTestEmail is queued before ShowDialog because ShowDialog blocks this thread; the wait form
  ''' is passed as state so the worker can close it and end the modal loop.
  ''' </summary>
  Private Sub SimpleButton_TestEmail_Click(sender As Object, e As EventArgs) Handles SimpleButton_TestEmail.Click

    Try

      If ValidateEmailSettings() Then

        Using formPleaseWait As New DialogPleaseWait(0)
          formPleaseWait.Caption = "Sending test email..."
          formPleaseWait.TopMost = False
          ThreadPool.QueueUserWorkItem(New WaitCallback(AddressOf SendTestEmail), formPleaseWait)
          formPleaseWait.ShowDialog(Me)
        End Using

      End If

    Catch ex As Exception
      m_Logger.Error(ex)
      Dialog_Exception.ShowDialog(ex, False, False)
    End Try

  End Sub

  Private Sub BarButtonItem_DeleteAllergen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_DeleteAllergen.ItemClick

    Try
      ' A focused group row yields Nothing, which the check below treats as nothing to delete.
      Dim current = CType(GridView_Allergens.GetFocusedRow(), Allergens.AllergenItem)

      ' Read-only rows are never deleted; a confirmed deletion raises RowDeleted, which records
      ' the removed item.
      If current IsNot Nothing AndAlso Not current.ReadOnly Then
        If MessageBox.Show(Translate.GetScreenText("Are you sure you want to delete the selected Allergen?"), Translate.GetScreenText(""), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
          GridView_Allergens.DeleteSelectedRows()
        End If
      End If
    Catch ex As Exception
      m_Logger.Error(ex)
      Dialog_Exception.ShowDialog(ex, False, False)
    End Try

  End Sub

  Private Sub ComboBoxEdit_UILanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit_UILanguage.SelectedIndexChanged

    SetupAllergensGrid()

  End Sub

  Private Sub CheckEdit_MultiScaleMode_CheckedChanged(sender As Object, e As EventArgs)
    If CheckEdit_MultiScaleMode.Checked Then
      ABMessageBox.Show("Please note that scale which do not match the project type may not have full support", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If
  End Sub

  Private Sub GridView_Allergens_ShowingEditor(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridView_Allergens.ShowingEditor

    ' Cancelling ShowingEditor stops every cell of a read-only allergen from entering edit mode.
    Dim current = CType(GridView_Allergens.GetFocusedRow(), Allergens.AllergenItem)

    If current IsNot Nothing Then
      If current.ReadOnly Then
        e.Cancel = True
      End If
    End If

  End Sub

  Private Sub GridView_Allergens_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView_Allergens.FocusedRowChanged

    ' The delete button is enabled only for a focused data row holding a non-read-only allergen;
    ' group rows, missing rows and read-only rows disable it.
    If GridView_Allergens.IsDataRow(e.FocusedRowHandle) Then

      Dim current = CType(GridView_Allergens.GetFocusedRow(), Allergens.AllergenItem)

      If current IsNot Nothing Then

        If current.ReadOnly Then
          BarButtonItem_DeleteAllergen.Enabled = False
        Else
          BarButtonItem_DeleteAllergen.Enabled = True
        End If

      Else
        BarButtonItem_DeleteAllergen.Enabled = False
      End If

    Else
      BarButtonItem_DeleteAllergen.Enabled = False
    End If

  End Sub

  Private Sub GridView_Allergens_ValidatingEditor(ByVal sender As Object, ByVal e As BaseContainerValidateEditorEventArgs) Handles GridView_Allergens.ValidatingEditor

    Dim currentView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

    ' Only Name edits are checked; the new value is compared for an exact match against every item
    ' in m_Allergens.
    If currentView.FocusedColumn.FieldName = STR_NAME Then

      Dim duplicate = m_Allergens.Where(Function(Item) Item.Name = CStr(e.Value)).FirstOrDefault

      ' Setting Valid to False keeps the editor open with ErrorText shown until the name is
      ' changed or the edit is cancelled.
      If duplicate IsNot Nothing Then
        ' Column with name already exist - cancel edit
        e.Valid = False
        e.ErrorText = Translate.GetScreenText("There is already an allergen defined with the same name.")
      End If
    End If

  End Sub

  Private Sub GridView_Allergens_RowDeleted(sender As Object, e As DevExpress.Data.RowDeletedEventArgs) Handles GridView_Allergens.RowDeleted
    ' Deleted items are kept in m_DeletedAllergens after they leave the grid.
    m_DeletedAllergens.Add(CType(e.Row, Allergens.AllergenItem))
  End Sub

  Private Sub GridView_Allergens_CustomDrawGroupRow(sender As Object, e As RowObjectCustomDrawEventArgs) Handles GridView_Allergens.CustomDrawGroupRow

    ' A Static local keeps its value across calls for this dialog instance, so the user-defined
    ' group is expanded automatically only the first time it is drawn and later collapses by the
    ' user are kept.
    Static isPredefinedExpanded As Boolean

    Dim info = TryCast(e.Info, DevExpress.XtraGrid.Views.Grid.ViewInfo.GridGroupRowInfo)

    If info.Column.FieldName = STR_READONLY Then
      ' The group value is the ReadOnly flag: True marks pre-defined allergens and False
      ' user-defined ones.
      Dim value = Convert.ToBoolean(GridView_Allergens.GetGroupRowValue(e.RowHandle, info.Column))

      If value Then
        info.GroupText = Translate.GetScreenText("Pre-defined Allergens (Read only)")
      Else
        info.GroupText = Translate.GetScreenText("User defined Allergens")

        If Not isPredefinedExpanded Then GridView_Allergens.ExpandGroupRow(e.RowHandle) : isPredefinedExpanded = True
      End If
    End If
  End Sub

#End Region

#Region " Methods - Private "

  ''' <summary>
  ''' This method is used to ValidateEmailSettings
  ''' </summary>

  Private Function ValidateEmailSettings() As Boolean
    ' Only SMTP is validated; any other email type passes. Unlike the closing check, a blank SMTP
    ' client fails here.
    If CStr(ComboBoxEdit_EmailType.EditValue) = "SMTP" Then
      If TextEdit_SMTPClient.EditValue = "" Or TextEdit_SMTPEmailAddress.EditValue = "" Or TextEdit_SMTPPort.EditValue = Nothing Then
        XtraTabPage_Email.Focus()
        ABMessageBox.Show("You have selected SMTP Mail, but not supplied all the details.", "Missing Details", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Return False
      ElseIf CheckEdit_Authenticate.Checked AndAlso (TextEdit_UserName.EditValue = "" Or TextEdit_Password.EditValue = "") Then
        XtraTabPage_Email.Focus()
        ABMessageBox.Show("You have selected authentication, but not supplied all the details", "Missing Details", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Return False
      End If
    End If

    Return True
  End Function

  ''' <summary>
  ''' This method is used to SendTestEmail
  ''' </summary>
  Private Sub SendTestEmail(State As Object)

    ' State is the please-wait dialog passed in by SimpleButton_TestEmail_Click.
    Dim formPleaseWait = CType(State, DialogPleaseWait)

    Try

      ' The Exchange path opens a mail window for the user to send; any other type sends directly
      ' by SMTP using the editor values.
      If ComboBoxEdit_EmailType.EditValue = "Exchange" Then

        If EmailSender.SendTestExchangeMail() Then
          GalleNix.Common.ShowMessage(Translate.GetScreenText("An outlook email window should now be displayed. Please enter your own email address and click send. If you have receive an email with the subject 'Test email from MXBusiness' then the application is configured correctly."), "OK", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)
        End If

      ElseIf EmailSender.SentTestSMTPEmail(CStr(TextEdit_SMTPClient.EditValue), CInt(TextEdit_SMTPPort.EditValue), CStr(TextEdit_SMTPEmailAddress.EditValue), CheckEdit_Authenticate.Checked, CStr(TextEdit_UserName.EditValue), CStr(TextEdit_Password.EditValue), CheckEdit_SSL.Checked) Then
        GalleNix.Common.ShowMessage(Translate.GetScreenText("Please check your inbox, if you have received an email with the subject 'Test email from MXBusiness' then the application is configured correctly."), "OK", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)

      End If

    Catch ex As Exception
      ' On error the wait dialog is hidden first so the exception dialog is not behind it; Finally
      ' closes it on every path, which ends ShowDialog in the click handler.
      GalleNix.Common.SetDialogVisibility(formPleaseWait, False)
      GalleNix.Common.ShowException(ex, Dialog_Exception, Me)
    Finally
      GalleNix.Common.CloseDialog(formPleaseWait)
    End Try

  End Sub

  ''' <summary>
  ''' This method is used to GetCurrentCultureInfo
  ''' </summary>
  Private Sub GetCurrentCultureInfo()

    ' Appends five "label = value" lines describing the current culture, each ended with CRLF,
    ' keeping any text already in the memo.
    With MemoEdit_SysSettings
      .Text += String.Format("{0} = {1}{2}", Translate.GetScreenText("Display Name"), CultureInfo.CurrentCulture.NativeName, vbCrLf)
    End With

    With MemoEdit_SysSettings
      .Text += String.Format("{0} = {1}{2}", Translate.GetScreenText("Keyboard Layout Id"), CultureInfo.CurrentCulture.KeyboardLayoutId, vbCrLf)
    End With

    With MemoEdit_SysSettings
      .Text += String.Format("{0} = {1}{2}", Translate.GetScreenText("Three Letter ISO Language Name"), CultureInfo.CurrentCulture.ThreeLetterISOLanguageName, vbCrLf)
    End With

    With MemoEdit_SysSettings
      .Text += String.Format("{0} = {1}{2}", Translate.GetScreenText("Three Letter Windows Language Name"), CultureInfo.CurrentCulture.ThreeLetterWindowsLanguageName, vbCrLf)
    End With

    With MemoEdit_SysSettings
      .Text += String.Format("{0} = {1}{2}", Translate.GetScreenText("Two Letter ISO Language Name"), CultureInfo.CurrentCulture.TwoLetterISOLanguageName, vbCrLf)
    End With

  End Sub

#End Region

#Region " Methods - Private Shared "

  ''' <summary>
  ''' Determines if values have changed (when user selects ESCAPE)
  ''' </summary>
  Private Shared Function AreValuesChanged() As Boolean
    ' Returns True unconditionally, so the closing handler always treats a cancel as having
    ' changes.
    Return True
  End Function

#End Region

End Class
