' Handlers for the main form's Edit menu and its ribbon buttons, plus the popup that lists
' keyboard and label designs. Most handlers log the click and open one editor, either on the first
' entry of the current project's DatabaseDesigns or through EditorManager. Each handler logs any
' exception and shows it in Dialog_Exception instead of letting it escape. The Excel export and
' import handlers pause the autosave timer while the file dialog and the transfer run, and restart
' it in Finally on every path. The thumbnail popup handler refills ThumbnailPreviewer with
' templates or existing designs, depending on which bar item opened it, and sizes the popup to the
' entry count.
Imports System.Linq

Imports System.ComponentModel
Imports System.IO
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports MXTool.Globals

Imports Communications_Tools
Imports Database
Imports Database_Editor
Imports GalleNix
Imports Localisation
Imports Database.LoggedInUserRights
Imports log4net

Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Window Form Designer generated code "

#End Region

#Region "Members"

#End Region

#Region "Edit Menu"

    ''' <summary>
    ''' The ribbon button and the menu entry share this handler through Handles. The wait cursor is
    ''' set before the editor call and reset in Finally, so it returns to normal even when the
    ''' lookup or EditPLUs throws. Only DatabaseDesigns(0) is edited. An exception from indexing it
    ''' or from the editor is logged and shown, not rethrown. The Excel import handler also runs
    ''' this handler through PerformClick once it finishes.
    ''' </summary>
    Private Sub BarButtonItem_PLUEditor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_PLUEditor.ItemClick, BarButtonItem_PE_Menu.ItemClick
        m_Logger.Info("Clicked PLU Editor")

        Try
            Me.Cursor = Cursors.WaitCursor
            Globals.CurrentProject.DatabaseDesigns(0).EditPLUs()

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Goes through EditorManager rather than the project's database design, and leaves the cursor
    ''' unchanged while the editor opens.
    ''' </summary>
    Private Sub BarButtonItem_Nutrient_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Nutrient.ItemClick, BarButtonItem_Nutrient_Menu.ItemClick
        m_Logger.Info("Clicked Nutrient Editor")

        Try
            EditorManager.EditNutrient()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as the nutrient handler: EditorManager opens the editor and any exception ends in
    ''' the log and the exception dialog.
    ''' </summary>
    Private Sub BarButtonItem_MixAndMatch_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_MixAndMatch.ItemClick, BarButtonItem_MixAndMatch_Menu.ItemClick
        m_Logger.Info("Clicked Mix and Match Editor")

        Try
            EditorManager.EditMixAndMatch()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Serves both the ribbon button and the menu entry. Errors are logged and shown, and nothing
    ''' is rethrown to the bar manager.
    ''' </summary>
    Private Sub BarButtonItem_PluMacro_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_PluMacro.ItemClick, BarButtonItem_PluMacro_Menu.ItemClick
        m_Logger.Info("Clicked PLU Macro Editor")

        Try
            EditorManager.EditPluMacro()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Only the ribbon button is wired here, unlike the PLU handler. The departments of the first
    ''' database design are edited.
    ''' </summary>
    Private Sub BarButtonItem_DepartmentEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_DepartmentEditor.ItemClick
        m_Logger.Info("Clicked Department Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditDepartments()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens discount editing on DatabaseDesigns(0). Any failure, including an empty design list,
    ''' is caught by the generic Catch below.
    ''' </summary>
    Private Sub BarButtonItem_DiscountEditor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_DiscountEditor.ItemClick
        m_Logger.Info("Clicked Discount Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditDiscounts()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub


    ''' <summary>
    ''' Group editing on the first database design, with the same log-and-show error handling as its
    ''' neighbours.
    ''' </summary>
    Private Sub BarButtonItem_GroupEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_GroupEditor.ItemClick
        m_Logger.Info("Clicked Group Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditGroups()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Message editing on the first database design. The cursor is not changed, so a slow editor
    ''' load shows the normal pointer.
    ''' </summary>
    Private Sub BarButtonItem_MessageEditor_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_MessageEditor.ItemClick
        m_Logger.Info("Clicked Message Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditMessages()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Serves both ribbon and menu items. The call goes to EditTimedPeriod on the first database
    ''' design.
    ''' </summary>
    Private Sub BarButtonItem_TimePeriod_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_TimePeriod.ItemClick, BarButtonItem_TimePeriod_Menu.ItemClick
        m_Logger.Info("Clicked Time Period Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditTimedPeriod()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Trace scheme editing on DatabaseDesigns(0), reached from both the ribbon button and the menu
    ''' entry.
    ''' </summary>
    Private Sub BarButtonItem_TSE_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_TraceSchemeEditor.ItemClick, BarButtonItem_TraceSchemeEditor_Menu.ItemClick
        m_Logger.Info("Clicked Trace Scheme Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditTraceSchemes()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Pack run editing on the first database design. Errors are logged, then shown without
    ''' rethrowing.
    ''' </summary>
    Private Sub BarButtonItem_PackRunEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_PackRunEditor.ItemClick
        m_Logger.Info("Clicked Pack Run Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditPackRuns()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Bin editing on the first database design, with the shared error handling.
    ''' </summary>
    Private Sub BarButtonItem_BinEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_BinEditor.ItemClick
        m_Logger.Info("Clicked Bin Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditBins()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Container editing on the first database design, with the shared error handling.
    ''' </summary>
    Private Sub BarButtonItem_ContainerEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ContainerEditor.ItemClick
        m_Logger.Info("Clicked Container Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditContainers()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub


    ''' <summary>
    ''' Like the PLU handler, this one wraps the call in a wait cursor restored in Finally, so a
    ''' failure in EditSecurity cannot leave the form busy-looking.
    ''' </summary>
    Private Sub BarButtonItem_SE_Menu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_SecurityEditor.ItemClick, BarButtonItem_SecurityEditor_Menu.ItemClick
        m_Logger.Info("Clicked Security Editor")

        Try
            Me.Cursor = Cursors.WaitCursor
            Globals.CurrentProject.DatabaseDesigns(0).EditSecurity()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Function editing on DatabaseDesigns(0), reached only from the ribbon button.
    ''' </summary>
    Private Sub BarButtonItem_FE_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_FunctionEditor.ItemClick
        m_Logger.Info("Clicked Function Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditFunctions()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Operator editing on DatabaseDesigns(0), reached only from the ribbon button.
    ''' </summary>
    Private Sub BarButtonItem_OE_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_OperatorEditor.ItemClick
        m_Logger.Info("Clicked Operator Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditOperators()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Goes through EditorManager. The method name EditBarocde is called exactly as it is declared.
    ''' </summary>
    Private Sub BarButtonItem_Barcode_Menu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_BarcodeEditor.ItemClick, BarButtonItem_Barcode_Menu.ItemClick
        m_Logger.Info("Clicked Barcode Editor")

        Try
            EditorManager.EditBarocde()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Database-level editing of the first design, shared by the DBE ribbon button and the menu
    ''' entry.
    ''' </summary>
    Private Sub BarButtonItem_DBE_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_DBE.ItemClick, BarButtonItem_DatabaseEditor_Menu.ItemClick
        m_Logger.Info("Clicked Database Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditDatabase()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Scheduled task editing on the first database design, reachable from the ribbon button and
    ''' the scale menu entry.
    ''' </summary>
    Private Sub BarButtonItem_ScheduledTasks_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ScheduledTasks.ItemClick, BarButtonItem_ScaleScheduledTasksMenu.ItemClick
        m_Logger.Info("Clicked Scale Scheduled Task Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditScheduledTasks()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the keyboard design manager through EditorManager rather than through a database
    ''' design.
    ''' </summary>
    Private Sub BarButtonItem_ManageKDE_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ManageKDE.ItemClick
        m_Logger.Info("Clicked Keyboard Manage Designs")

        Try
            EditorManager.OpenKeyboardDesignManager()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub


    ''' <summary>
    ''' Label counterpart of the keyboard design manager handler above.
    ''' </summary>
    Private Sub BarButtonItem_ManageLDE_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ManageLDE.ItemClick
        m_Logger.Info("Clicked Label Manage Designs")

        Try
            EditorManager.OpenLabelDesignManager()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Ledger editing on the first database design, with the shared error handling.
    ''' </summary>
    Private Sub BarButtonItem_LedgerEditor_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_LedgerEditor.ItemClick
        m_Logger.Info("Clicked Ledger Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditLedger()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    Private Sub BarButtonItem_MM_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_MediaManager.ItemClick, BarButtonItem_MediaManager_Menu.ItemClick
        m_Logger.Info("Clicked Media Manager")

        Try
            ' The media folder is built by plain string concatenation. For example, a project
            ' Location of C:\Proj gives C:\Proj\Data\Media, and no separator is added or trimmed.
            Globals.CurrentProject.DatabaseDesigns(0).EditMedia(Globals.CurrentProject.Location & "\Data\Media")
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Print data editing on the first database design, with the shared error handling.
    ''' </summary>
    Private Sub BarButtonItem_PrintDataEditor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_PrintDataEditor.ItemClick
        m_Logger.Info("Clicked Print Data Editor")

        Try
            Globals.CurrentProject.DatabaseDesigns(0).EditPrintData()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a bundled template to a path the user picks. Nothing is generated: the file is copied
    ''' byte for byte. The template path is rooted at ApplicationLocation, and a missing template
    ''' produces an error box instead of a dialog.
    ''' </summary>
    Private Sub BarButtonItem_BasicExcel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_BasicExcel.ItemClick
        m_Logger.Info("Clicked Generate Basic Spreadsheet")

        Dim baseFile As String

        Try
            baseFile = ApplicationLocation & "\Resources\Spreadsheet\CustomerInformationPack.xml"
            If File.Exists(baseFile) = True Then
                ' Clearing FileName first stops the shared SaveFileDialog_Excel from offering the
                ' path of an earlier export.
                SaveFileDialog_Excel.FileName = ""
                If SaveFileDialog_Excel.ShowDialog = DialogResult.OK Then
                    ' The True argument overwrites an existing file at the chosen path, which the
                    ' save dialog may already have confirmed with the user. Cancelling the dialog
                    ' skips the copy and the message.
                    File.Copy(baseFile, SaveFileDialog_Excel.FileName, True)
                    ABMessageBox.Show("Spreadsheet generated", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ABMessageBox.Show("Cannot find spreadsheet. Reinstalling the software may resolve the problem", "File not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    '****************
    '**** Export ****
    '****************
    Private Sub BarButtonItem_ExcelExport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ExcelExport.ItemClick
        ' Err is declared above, and Catch Err assigns the caught exception to that existing
        ' variable. The Finally block runs after cancel, success or failure alike.
        m_Logger.Info("Clicked Export")

        Dim Err As Exception

        Try
            Me.Cursor = Cursors.WaitCursor
            PauseAutoSaveTimer()
            If SaveFileDialog_Excel.ShowDialog() = DialogResult.OK Then
                ' The Graphics object comes from the form and is disposed by Using as soon as
                ' Export returns, even if Export throws.
                Using exportGraphics As System.Drawing.Graphics = Me.CreateGraphics
                    Database_Editor.Excel.Export(Database_Editor.Common.DB, SaveFileDialog_Excel.FileName, exportGraphics)
                End Using
            End If
        Catch Err
            m_Logger.Error(Err)
            Dialog_Exception.ShowDialog(Err, False, False)
        Finally
            ' Resetting FileName here keeps the next use of the shared save dialog, by export or
            ' by the basic spreadsheet handler, from starting at this export's path.
            SaveFileDialog_Excel.FileName = ""
            RestartAutoSaveTimer()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '****************
    '**** Import ****
    '****************
    Private Sub BarButtonItem_ExcelImport_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ExcelImport.ItemClick
        ' Import runs through three gates in order: admin confirmation, then file selection, then
        ' closing every open editor. Refusing any gate ends the import without a message.
        m_Logger.Info("Clicked Excel Import")

        Dim ConfirmMessage As String
        Dim Err As Exception

        Try
            Me.Cursor = Cursors.WaitCursor
            PauseAutoSaveTimer()
            ConfirmMessage = Translate.GetScreenText("Are you sure you want to proceed?")
            ' The last argument is True for any logged-in UserID other than "admin". Using
            ' disposes the confirmation dialog whatever its result.
            Using DialogConfirmAdminAction As New DialogConfirmAdminAction(Translate.GetScreenText("Confirm Import"), ConfirmMessage, False, LoggedInUserRights.UserID <> "admin")
                If DialogConfirmAdminAction.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The open file dialog displays the open file dialog box.
                    If OpenFileDialog_Excel.ShowDialog = DialogResult.OK Then
                        ' Import runs only when CloseOpenEditors returns True. A False result
                        ' drops the chosen file silently.
                        If EditorManager.CloseOpenEditors Then Database_Editor.Excel.Import(Database_Editor.Common.DB, OpenFileDialog_Excel.FileName)
                    End If
                End If
            End Using
        Catch Err
            m_Logger.Error(Err)
            Dialog_Exception.ShowDialog(Err, False, False)
        Finally
            ' This runs on every path, including cancel and exception. PerformClick raises
            ' ItemClick, so the PLU handler above opens the PLU editor even when nothing was
            ' imported.
            BarButtonItem_PLUEditor.PerformClick()
            RestartAutoSaveTimer()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BarButtonItem_User_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_User.ItemClick
        m_Logger.Info("Clicked User Editor")

        Try
            ' Users allowed the UserEditor secured function get the full user list. Everyone else
            ' can only edit their own record, LoggedInUserRights.User.
            If LoggedInUserRights.IsSecuredFunctionAllowed(Database.LoggedInUserRights.SecuredFunctionsEnum.UserEditor) Then

                Using DialogUserEditor As New DialogUserEditor
                    DialogUserEditor.ShowDialog(Me)
                End Using

            Else

                Using DialogEditUser As New DialogEditUser(LoggedInUserRights.User)
                    DialogEditUser.ShowDialog(Me)
                End Using

            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' No rights check is made here before the role editor opens. Using disposes the dialog after
    ''' it closes.
    ''' </summary>
    Private Sub BarButtonItem_Role_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Role.ItemClick
        m_Logger.Info("Clicked Role Editor")

        Try
            Using DialogRoleEditor As New DialogRoleEditor
                DialogRoleEditor.ShowDialog(Me)
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

#End Region

#Region " Ticker Display "

    ''' <summary>
    ''' Focus moves to the alerts panel as soon as the pointer enters, so the focus-dependent input
    ''' described in the ticker region goes to the panel without a click.
    ''' </summary>
    Private Sub MXFlowLayoutPanel_Alerts_MouseEnter(sender As Object, e As EventArgs) Handles MXFlowLayoutPanel_Alerts.MouseEnter
        MXFlowLayoutPanel_Alerts.Focus()
    End Sub

    ''' <summary>
    ''' The previewer is cleared on each popup, so entries never pile up between openings. The bar
    ''' item that opened the popup decides the list by its Name. A name matching no case leaves the
    ''' previewer empty and m_ThumbnailType unchanged.
    ''' </summary>
    Private Sub PopupControlContainer_Thumbnails_Popup(sender As System.Object, e As System.EventArgs) Handles PopupControlContainer_Thumbnails.Popup
        ThumbnailPreviewer.Clear()

        Dim Link As DevExpress.XtraBars.BarBaseButtonItemLink = TryCast(PopupControlContainer_Thumbnails.Activator, DevExpress.XtraBars.BarBaseButtonItemLink)
        Select Case Link.Item.Name
            Case "BarButtonItem_CreateKDE"
                ThumbnailPreviewer.Caption = Translate.GetScreenText("Select design type to create")
                For Each CapabilityFile As CapabilityFile In CurrentProject.KeyboardCapabilities
                    Dim name As String

                    ' Display names come from the last underscore-separated part of the file name
                    ' with ".xml" removed. For example, A_B_Keypad.xml gives A_B_Keypad, then
                    ' Keypad. A name without an underscore is kept whole.
                    name = Path.GetFileName(CapabilityFile.Filename).Replace(".xml", "")
                    Dim names() As String
                    names = name.Split(New [Char]() {"_"c})
                    name = Linq.Enumerable.Last(Of [String])(names)

                    ' Templates pass an empty ID and the Unchanged state, because they are not yet
                    ' designs.
                    ThumbnailPreviewer.Add(CapabilityFile.Thumbnail, name, Translate.GetScreenText("Click to create design"), name, "", Thumbnail.TypeEnum.Keyboard, CapabilityFile.Filename, Thumbnail.DesignStateEnum.Unchanged)
                Next
                ' m_ThumbnailType records that the entries are keyboard templates rather than
                ' existing designs.
                m_ThumbnailType = ThumbnailTypeEnum.NewKeyboard

            Case "BarButtonItem_OpenKDE"
                ThumbnailPreviewer.Caption = Translate.GetScreenText("Select design to edit")

                ' The second Order By, placed after Select, re-sorts the whole sequence by Name.
                ' Because Enumerable.OrderBy is stable, designs with equal names stay in ID order,
                ' so the result is effectively Name then ID.
                Dim sortedProjectKeyboardDesigns = From keyboardDesign In CurrentProject.KeyboardDesigns
                                                   Order By keyboardDesign.ID
                                                   Select keyboardDesign
                                                   Order By keyboardDesign.Name


                For Each designFile As DesignFileBase In sortedProjectKeyboardDesigns
                    ' Existing designs pass their ID and current State, unlike the template
                    ' entries, which pass an empty ID.
                    ThumbnailPreviewer.Add(designFile.Thumbnail, designFile.Name, Translate.GetScreenText("Click to open design"), designFile.Name, designFile.ID, Thumbnail.TypeEnum.Keyboard, designFile.Filename, designFile.State)
                Next

                m_ThumbnailType = ThumbnailTypeEnum.ExistingKeyboard


            Case "BarButtonItem_CreateLDE"
                ThumbnailPreviewer.Caption = Translate.GetScreenText("Select design type to create")
                For Each CapabilityFile As CapabilityFile In CurrentProject.LabelCapabilities
                    Dim name As String
                    Dim templateName As String

                    templateName = Path.GetFileName(CapabilityFile.Filename)
                    ' The family name is the text before the first underscore. For example, XM
                    ' Series_100.xml gives XM Series, which the next line turns into XTRA Series.
                    ' Every label capability file name must contain an underscore, or Substring
                    ' receives a length of -1 and throws.
                    name = templateName.Substring(0, templateName.IndexOf("_"))
                    ' Both spellings are compared in upper case, so xm series and XM SERIES both
                    ' map to the same shared display name.
                    If name.ToUpperInvariant = "XM SERIES" Or name.ToUpperInvariant = "XT SERIES" Then name = "XTRA Series"
                    ThumbnailPreviewer.Add(CapabilityFile.Thumbnail, name, Translate.GetScreenText("Click to create design"), name, "", Thumbnail.TypeEnum.Label, CapabilityFile.Filename, Thumbnail.DesignStateEnum.Unchanged)
                Next
                ' m_ThumbnailType records that the entries are label templates.
                m_ThumbnailType = ThumbnailTypeEnum.NewLabel

            Case "BarButtonItem_OpenLDE"
                ThumbnailPreviewer.Caption = Translate.GetScreenText("Select design to edit")

                ' Same double ordering as the keyboard query: the list ends up sorted by Name,
                ' with ties kept in ID order.
                Dim sortedLabelDesigns = From labelDesign In CurrentProject.LabelDesigns
                                         Order By labelDesign.ID
                                         Select labelDesign
                                         Order By labelDesign.Name


                For Each designFile As DesignFileBase In sortedLabelDesigns
                    ThumbnailPreviewer.Add(designFile.Thumbnail, designFile.Name, Translate.GetScreenText("Click to open design"), designFile.Name, designFile.ID, Thumbnail.TypeEnum.Label, designFile.Filename, designFile.State)
                Next

                ' m_ThumbnailType records that the entries are existing label designs.
                m_ThumbnailType = ThumbnailTypeEnum.ExistingLabel

        End Select
        PopupControlContainer_Thumbnails.ResumeLayout(True)

        ' The size steps with the entry count: 1 to 3 entries gives 323x152, 4 to 6 gives 323x278,
        ' and more than 6 gives a wider 339x278. A count of 0 matches no case, so the popup keeps
        ' its previous size.
        Select Case ThumbnailPreviewer.Count
            Case 1 To 3
                PopupControlContainer_Thumbnails.Size = New System.Drawing.Size(323, 152)
            Case 4 To 6
                PopupControlContainer_Thumbnails.Size = New System.Drawing.Size(323, 278)
            Case Is > 6
                PopupControlContainer_Thumbnails.Size = New System.Drawing.Size(339, 278)
        End Select

        PopupControlContainer_Thumbnails.ResumeLayout(True)

    End Sub

#End Region

End Class
