' Partial FormMain code that ties the main window to the current project and to the scale network:
' thumbnail clicks create or open keyboard and label designs, the Detect controls ping an address,
' and a timer polls alerts and scheduler status. Opening a project runs a correction wizard and
' then imports change data on a thread-pool worker while a modal wait dialog blocks the UI thread.
' The worker closes the dialog in its Finally block, and that is what lets the caller continue.
' The change-data workers and ArchiveTotals receive their inputs through a state object and report
' failures through GalleNix.Common helpers. The auto-save timer is paused during communications
' and restarted afterwards.
Imports System.ServiceModel
Imports System.Threading.Thread
Imports Database
Imports Database.Enumerations
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports GalleNix
Imports System.IO
Imports System.ComponentModel
Imports System.Globalization
Imports Database.ImportExportDataItems
Imports Database.TotalsDataProcessor
Imports DevExpress.XtraEditors
Imports System.Runtime.InteropServices
Imports System.Threading
Imports DevExpress.Printing.ExportHelpers
Imports GalleNix.ProgressJob
Imports Localisation
Imports Ionic.Zip

Imports log4net
Imports System.ServiceModel.Description

Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Constants "
#End Region 'Constants

#Region " Member Variables "

#End Region 'Member Variables

#Region " Controls "
#End Region 'Controls

#Region " Event Handlers "
    ''' <summary>
    ''' Records the clicked thumbnail for every mouse button, but only a left click acts on it.
    ''' m_ThumbnailType decides whether the click creates a design from the thumbnail's file or
    ''' opens an existing design of the current project.
    ''' </summary>
    Private Sub ThumbnailPreviewer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ThumbnailPreviewer.Thumbnail_Click
        m_ClickedThumb = DirectCast(sender, Thumbnail)

        If (e.Button = MouseButtons.Left) Then

            Cursor = Cursors.WaitCursor
            BarManager_Main.CloseMenus()
            PopupControlContainer_Thumbnails.HidePopup()

            Select Case m_ThumbnailType

                Case ThumbnailTypeEnum.NewKeyboard
                    m_Logger.InfoFormat("Clicked New Keyboard Design ({0})", m_ClickedThumb.Filename)
                    CurrentProject.CreateKeyboardDesign(m_ClickedThumb.Filename)

                Case ThumbnailTypeEnum.ExistingKeyboard

                    m_Logger.InfoFormat("Clicked Existing Keyboard Design ({0})", m_ClickedThumb.Filename)
                    ' Designs are matched by exact filename and only the first match is opened. If
                    ' no design matches, nothing happens.
                    For Each design As DesignFileBase In CurrentProject.KeyboardDesigns
                        If design.Filename = m_ClickedThumb.Filename Then
                            design.Open()
                            Exit For
                        End If
                    Next

                Case ThumbnailTypeEnum.NewLabel
                    m_Logger.InfoFormat("Clicked New Label Design ({0})", m_ClickedThumb.Filename)
                    CurrentProject.CreateLabelDesign(m_ClickedThumb.Filename)

                Case ThumbnailTypeEnum.ExistingLabel
                    m_Logger.InfoFormat("Clicked Existing Label Design ({0})", m_ClickedThumb.Filename)
                    For Each design As DesignFileBase In CurrentProject.LabelDesigns
                        If design.Filename = m_ClickedThumb.Filename Then
                            design.Open()
                            Exit For
                        End If
                    Next

            End Select
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Lets Enter in the address box run the same detection as the Detect button.
    ''' </summary>
    Private Sub TextEdit_IPAddress_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit_IPAddress.KeyUp
        If e.KeyCode = Keys.Enter Then
            SimpleButton_Detect_Click(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Fired whenever the alerts popup is shown.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PopupControlContainer_Alerts_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles PopupControlContainer_Alerts.Popup
        m_Logger.Info("Alerts Popup")

        Try
            ' Sizes the popup to the full height of the main dock panel before the popup's button
            ' is created on its parent.
            PopupControlContainer_Alerts.Height = DockPanel_Main.Height
            CreateButtonOnPopupContainer(PopupControlContainer_Alerts.Parent)
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rejects only an empty box up front; every other malformed input is caught by the Try below
    ''' and shown in the exception dialog.
    ''' </summary>
    Private Sub SimpleButton_Detect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton_Detect.Click
        m_Logger.Info("Clicked Ping")

        If TextEdit_IPAddress.Text = "" Then
            ABMessageBox.Show("Please supply a valid IP address", "Invalid IP", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        PopupControlContainer_ScaleDetails.HidePopup()
        BarManager_Main.CloseMenus()
        Me.Invalidate()

        Try
            Dim AddressParts As String() = TextEdit_IPAddress.Text.Split("."c)
            Dim Address As String = String.Format("{0}.{1}.{2}.{3}", CInt(AddressParts(0)), CInt(AddressParts(1)), CInt(AddressParts(2)), CInt(AddressParts(3)))
            Me.Cursor = Cursors.WaitCursor
            PingAddress(Address)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Once the last alert control leaves the panel, the Alerts button is disabled and the popup is
    ''' closed, so an empty alert list is never left open.
    ''' </summary>
    Private Sub MXFlowLayoutPanel_Alerts_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles MXFlowLayoutPanel_Alerts.ControlRemoved
        Try
            If MXFlowLayoutPanel_Alerts.Controls.Count = 0 Then
                BarButtonItem_Alerts.Enabled = False
                PopupControlContainer_Alerts.HidePopup()
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    Private Sub Timer_Monitor_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_Monitor.Tick
        Try
            ' Reentrancy guard. CompareExchange sets m_TimerSynchPoint to 1 only when it was 0, so
            ' a tick that arrives while an earlier one is still running skips all work and falls
            ' through to the trace message.
            If Interlocked.CompareExchange(m_TimerSynchPoint, 1, 0) = 0 Then
                Try
                    ' Polling is skipped while a modal dialog is open. The check is repeated
                    ' before the scheduler query because the alerts popup shown just before may
                    ' have changed that state.
                    If Not IsModalDialogOpen() Then
                        If m_IsActive AndAlso GetAlerts() > 0 Then
                            Dim ItemBounds As Rectangle = GetItemPosition(BarButtonItem_Alerts.Links(0))
                            Dim PopupLocation As Point = ItemBounds.Location
                            ' Places the popup 63 pixels below the top-left corner of the Alerts
                            ' button's first link, converted to screen coordinates.
                            PopupLocation.Y += 63
                            BarButtonItem_Alerts.DropDownControl.ShowPopup(BarManager_Second, Me.PointToScreen(PopupLocation))
                        End If
                        If Not IsModalDialogOpen() Then
                            GetSchedulerStatus()
                        End If
                    End If
                    ' Leaving here still runs the Finally block, which releases the guard. Only a
                    ' tick that failed to take the guard reaches the trace line.
                    Exit Sub
                Finally
                    m_TimerSynchPoint = 0
                End Try
            End If
            m_Logger.Trace("A previous tick event is still active")
        Catch ex As NotInitialisedException
            ABMessageBox.ShowNoTranslate(ex.Message, Translate.GetScreenText("Info"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pings the address four times (attempts 0 to 3, displayed as 1 to 4), pausing 500 ms between
    ''' attempts. Results are collected into a log viewer that is shown modally only after all
    ''' attempts have finished.
    ''' </summary>
    Private Sub PingAddress(ByVal Address As String)
        Using LogViewer As New DialogLogViewer
            Dim PingResult As String = ""

            LogViewer.Size = New Size(661, 518)
            LogViewer.StartPosition = FormStartPosition.Manual
            ' Centres the viewer over this form. For example, with a form 1000 pixels wide, (1000
            ' - 661) / 2 = 169.5, which CInt rounds to 170, added to the form's X position.
            LogViewer.Location = New Point(CInt(Me.Location.X + (Me.Width - LogViewer.Width) / 2), CInt(Me.Location.Y + (Me.Height - LogViewer.Height) / 2))
            LogViewer.Refresh()

            For Attempt As Integer = 0 To 3
                ' Pumps pending UI messages so the window repaints between the blocking pings and
                ' sleeps.
                Application.DoEvents()
                If Asset_Scanner.PingIP.PingAddress(Address, PingResult, MXSettings.Int_Language_UI) Then
                    LogViewer.AddText(String.Format(Translate.GetScreenText("Attempt {0} "), CStr(Attempt + 1) & vbCrLf & PingResult & vbCrLf & vbCrLf))
                Else
                    LogViewer.AddText(String.Format(Translate.GetScreenText("Attempt {0} Failed"), Attempt + 1) & vbCrLf & vbCrLf)
                End If
                ' Clears the result text so a failed attempt cannot carry over the previous
                ' attempt's output.
                PingResult = ""
                LogViewer.Refresh()
                Thread.Sleep(500)
            Next

            LogViewer.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Pushes the current settings into the UI. A look-and-feel value of "None" selects the Windows
    ''' XP theme instead of a named skin, and the peer-only items are enabled and shown only when
    ''' App_IsPeer is set.
    ''' </summary>
    Private Sub ApplySettings()
        If MXSettings.Gen_LookAndFeel = "None" Then
            DefLookAndFeel_MXTool.LookAndFeel.UseWindowsXPTheme = True
        Else
            DefLookAndFeel_MXTool.LookAndFeel.SkinName = MXSettings.Gen_LookAndFeel
            DefLookAndFeel_MXTool.LookAndFeel.UseWindowsXPTheme = False
        End If

        BarButtonItem_CollectTotals.Enabled = MXSettings.Comms_EnableTotalsCollection
        BarButtonItem_GenAllChangeData.Enabled = MXSettings.App_IsPeer

        If (MXSettings.App_IsPeer = True) Then
            BarSubItem_PeerDataManagement.Enabled = True
            BarStaticItem_Peer.Visibility = BarItemVisibility.Always
        Else
            BarSubItem_PeerDataManagement.Enabled = False
            BarStaticItem_Peer.Visibility = BarItemVisibility.Never
        End If
    End Sub

    ''' <summary>
    ''' Wraps Globals.DoCommunications with a wait cursor, an optional job-history purge and a
    ''' licence gate. The Finally block always restarts the auto-save timer paused at the start,
    ''' even when the licence check throws.
    ''' </summary>
    Private Sub DoCommunications(ByVal sender As Object, ByRef e As CommunicationsEventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor

            PauseAutoSaveTimer()
            ' With auto-delete enabled, job history and all blobs are cleared before every
            ' communication, whatever its type.
            If MXSettings.Comms_AutoDeleteCompleteJobs = True Then
                SQLCEDatabaseFunctions.ClearJobHistory()
                GalleNix.Common.DeleteAllBlobs()
            End If

            ' A totals-sync request skips both the settings refresh and the licence gate, and goes
            ' straight to the communications call.
            If e.CommunicationType <> CommunicationsEventArgs.CommunicationTypeEnum.Collection_RequestTotalsSync Then
                MXSettings.RefreshSettings()

                Dim _AllowComms As Boolean = MXSettings.Comms_AllowComms


                ' The AllowComms setting is enforced only for business licences. There, a False
                ' value throws InvalidLicenseException, which aborts the call and is shown by the
                ' handler below.
                If CBool(GlobalLicenseDetails.IsMXBusinessLicense()) Then
                    m_Logger.Debug("AllowComms = " & CStr(_AllowComms))
                    If _AllowComms = False Then
                        Dim Msg As String = Translate.GetScreenText(
                            "More scales have been found than are allowed by your license. Please review the scales in the the Network Centre and remove any that are invalid." & vbCrLf & vbCrLf & "Communications will be disabled until you have either upgraded your license or removed the scales from the network." & vbCrLf & vbCrLf & "This message will be shown even if you have recently upgraded your license, communications will be disabled until a scan has been performed.")
                        Dim Ex As InvalidLicenseException = New InvalidLicenseException(Msg)

                        Throw Ex
                    Else
                        m_Logger.DebugFormat("Ignoring AllowComms setting for FeatureCode {0} - value is {1}", GlobalLicenseDetails.FeatureCode, _AllowComms)
                    End If
                End If

            End If
            Globals.DoCommunications(sender, e)

        Catch ex As DatabaseFailedToSaveException
            ' A database save failure is only logged; no dialog is shown for it.
            m_Logger.Error(ex.Message)
        Catch licenceError As InvalidLicenseException
            m_Logger.Error(licenceError)
            Dialog_Exception.ShowDialog(licenceError)
        Catch innerEx As ApplicationException
            ' Other ApplicationException failures are shown to the user but not logged here.
            Dialog_Exception.ShowDialog(innerEx)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            RestartAutoSaveTimer()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Images are appended in this order, so each image's index in ImageList_Main depends on its
    ''' position. Inserting or reordering entries shifts the indexes of every later image.
    ''' </summary>
    Private Sub LoadImages()
        'Load Images
        ImageList_Main.Images.Add(My.Resources.Cube)
        ImageList_Main.Images.Add(My.Resources.Target)
        ImageList_Main.Images.Add(My.Resources.Rss1)
        ImageList_Main.Images.Add(My.Resources.Target_Green)
        ImageList_Main.Images.Add(My.Resources.Target_Orange)
        ImageList_Main.Images.Add(My.Resources.Target_Red)
        ImageList_Main.Images.Add(My.Resources.BlueSpinner)
        ImageList_Main.Images.Add(My.Resources.Info)

    End Sub

    ''' <summary>
    ''' Translates the window title, bar item captions and hints, file dialog texts and the Detect
    ''' layout. Bar items whose Tag is "-" keep their captions and hints untranslated.
    ''' </summary>
    Private Sub GetScreenTexts()
        Me.Text = Translate.GetScreenText(GlobalLicenseDetails.Name)

        For Each Item As BarItem In BarManager_Main.Items
            If CStr(Item.Tag) <> "-" Then
                Item.Caption = Translate.GetScreenText(Item.Caption)
                Item.Hint = Translate.GetScreenText(Item.Hint)
            End If
        Next

        BarStaticItem_Peer.Hint = Translate.GetScreenText("Peer - ") & IniFile.GetShortInstanceName()

        OpenFileDialog_Excel.Filter = Translate.GetScreenText(OpenFileDialog_Excel.Filter)
        OpenFileDialog_Excel.Title = Translate.GetScreenText(OpenFileDialog_Excel.Title)
        SaveFileDialog_Excel.Filter = Translate.GetScreenText(SaveFileDialog_Excel.Filter)
        SaveFileDialog_Excel.Title = Translate.GetScreenText(SaveFileDialog_Excel.Title)
        GetScreenTextsRecurse(LayoutControl_Detect)
    End Sub

    ''' <summary>
    ''' Returns True only when ProjectFunctions.CloseCurrentProject reports success; the UI is then
    ''' disabled and the version caption is reset. A refusal or an exception leaves the UI unchanged
    ''' and returns False.
    ''' </summary>
    Private Function CloseProject(ByVal Deleting As Boolean) As Boolean
        Dim Result As Boolean = False

        Try
            If ProjectFunctions.CloseCurrentProject(Deleting) Then

                SetUIEnableState(False)
                BarStaticItem_ProjectVersion.Caption = Translate.GetScreenText("Project Version (None)")

                Result = True
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' The wizard and the change-data import run only when Open succeeds. Whenever CurrentProject
    ''' is set, though, the UI is enabled, the version caption is set and the PLU editor is opened,
    ''' even if Open returned False.
    ''' </summary>
    Private Sub OpenCurrentProject()
        If Not IsNothing(CurrentProject) Then
            If CurrentProject.Open(False) Then
                Try
                    Using projectCorrectionWizard As New DialogProjectCorrectionWizard
                        ' An opacity of 0 means the main form is not visible. The wizard is then
                        ' centred on screen and given a taskbar button so the user can still find
                        ' it.
                        If Me.Opacity = 0 Then ' Special Case for Executive Summary
                            projectCorrectionWizard.StartPosition = FormStartPosition.CenterScreen
                            projectCorrectionWizard.ShowInTaskbar = True
                        End If
                        GalleNix.Common.ShowDialog(projectCorrectionWizard, Me)
                    End Using
                Catch ex As Exception
                    m_Logger.Error(ex)
                End Try
                Using Dialog_Wait As New DialogPleaseWait(False)
                    Dialog_Wait.Caption = Translate.GetScreenText("Please wait...")
                    Dialog_Wait.Description = Translate.GetScreenText("Importing changed data")

                    m_Logger.Trace("Starting GetChangeData thread")

                    ' GetChangeData runs on a pool thread and receives the wait dialog as its
                    ' state. ShowDialog blocks here until the worker closes the dialog from its
                    ' Finally block.
                    ThreadPool.QueueUserWorkItem(AddressOf GetChangeData, Dialog_Wait)
                    GalleNix.Common.ShowDialog(Dialog_Wait, Me)
                End Using
            End If
            SetUIEnableState(True)



            ' Compares scale names case-insensitively, so "XM Series" and "XT Series" are both
            ' displayed as "XTRA Series". Other scale names are shown unchanged next to their
            ' display version.
            BarStaticItem_ProjectVersion.Caption = String.Format("{0} ({1} - {2})", Translate.GetScreenText("Project Version"), If(CurrentProject.Scale.ToUpperInvariant() = "XM SERIES" OrElse CurrentProject.Scale.ToUpperInvariant() = "XT SERIES", "XTRA Series", CurrentProject.Scale), Database_Editor.SupportedScales.GetDisplayVersion(CurrentProject.Scale, CurrentProject.Version))

            PerformClick(BarButtonItem_PLUEditor)
            CheckMultistoreAllowed()
        Else
            SetUIEnableState(False)
        End If
        ' Runs whether or not a project is loaded.
        UpdateLicenseCount()
    End Sub

    ''' <summary>
    ''' Import change data. Called as asynchronous task.
    ''' </summary>
    ''' <param name="State">The Wait dialog that is open for the message.</param>
    ''' <remarks></remarks>
    Private Sub GetChangeData(ByVal State As Object)
        ' Runs on a pool thread, so any UI work goes through the GalleNix.Common helpers rather
        ' than touching the dialog directly.
        Dim Dialog As DialogPleaseWait = CType(State, DialogPleaseWait)

        Try
            ' IsLoadingData stays True for the whole import, and the Finally block always resets
            ' it.
            MXDatabase.IsLoadingData = True
            ChangeDataManagement.ImportChanges(CurrentProject.Database, False)

        Catch ex As Exception
            'Execute on the UI thread passing the function, dialog and exception to be shown
            GalleNix.Common.SetDialogVisibility(Dialog, False)
            m_Logger.Error(ex)
            GalleNix.Common.ShowException(ex, Dialog_Exception, GetCurrentModalDialog)
        Finally
            MXDatabase.IsLoadingData = False
            ' Closing the dialog ends the modal wait in OpenCurrentProject, both on success and
            ' after an exception has been shown.
            GalleNix.Common.CloseDialog(Dialog)
        End Try
    End Sub

    ''' <summary>
    ''' Worker counterpart for regenerating all change data. It stores the number of changes added
    ''' in the state object, or sets ExceptionOccurred so the caller can tell a failure from a zero
    ''' count.
    ''' </summary>
    Private Sub GenerateAllChangeData(ByVal State As Object)
        Dim stateObject As GenerateChangeDataStateObject = DirectCast(State, GenerateChangeDataStateObject)

        Dim Dialog As DialogPleaseWait = stateObject.WaitDialog

        Try
            'Generate change data from the Change_Data table minus any already outstanding changes.
            'This should complete a Resync operation
            stateObject.AddedCount = ChangeDataManagement.GenerateFullChangesFromIMDb(CurrentProject.Database)
        Catch ex As Exception
            'Execute on the UI thread passing the function, dialog and exception to be shown
            GalleNix.Common.SetDialogVisibility(Dialog, False)
            m_Logger.Error(ex)
            ' The flag is set before the exception is shown, so it is already in place when the
            ' caller reads the state after the dialog closes.
            stateObject.ExceptionOccurred = True
            GalleNix.Common.ShowException(ex, Dialog_Exception, GetCurrentModalDialog)
        Finally
            ' Clears the loading flag even though this worker never sets it.
            MXDatabase.IsLoadingData = False
            GalleNix.Common.CloseDialog(Dialog)
        End Try
    End Sub

    ''' <summary>
    ''' Worker that deletes the change data of every instance. It uses the same state type and
    ''' dialog handling as GenerateAllChangeData but reports no count or failure flag.
    ''' </summary>
    Private Sub DeleteAllChangeData(ByVal State As Object)
        Dim stateObject As GenerateChangeDataStateObject = DirectCast(State, GenerateChangeDataStateObject)

        Dim Dialog As DialogPleaseWait = stateObject.WaitDialog

        Try
            ChangeDataManagement.DeleteAllChangesForAllInstances()

        Catch ex As Exception
            'Execute on the UI thread passing the function, dialog and exception to be shown
            GalleNix.Common.SetDialogVisibility(Dialog, False)
            m_Logger.Error(ex)
            GalleNix.Common.ShowException(ex, Dialog_Exception, GetCurrentModalDialog)
        Finally
            MXDatabase.IsLoadingData = False
            GalleNix.Common.CloseDialog(Dialog)
        End Try
    End Sub

#End Region 'Event Handlers

    ''' <summary>
    ''' State must contain, in this order: start date, end date, a flag to show result messages, and
    ''' the progress dialog. The function exports totals to temporary files, zips them with a
    ''' metadata entry, and then deletes the archived totals from the database. It returns True
    ''' after the Try completes, even when there was nothing to archive.
    ''' </summary>
    Private Function ArchiveTotals(ByVal State As List(Of Object)) As Boolean
        Dim Result As Boolean = False
        Dim FileList As Dictionary(Of String, String) = Nothing
        Dim ReturnFileName As String = ""

        Dim StartDate As Date = CDate(State(0))
        Dim EndDate As Date = CDate(State(1))
        Dim bDisplayMsg As Boolean = CBool(State(2))
        Dim Progress_Dialog As DialogPleaseWait = DirectCast(State(3), DialogPleaseWait)

        Try
            Using ArchiveGraphics As Graphics = CreateGraphics()
                ' Only the first database design of the current project is archived. The result
                ' maps each zip entry name to the path of a temporary export file.
                FileList = TotalsDataProcessor.ArchiveTotals(StartDate, EndDate, CurrentProject.DatabaseDesigns(0).Database, DataProcessorBase.ExportTypeEnum.Archive, ArchiveGraphics)
            End Using
            ' An empty export skips the zip and the deletion. The message step in Finally then
            ' reports that there is nothing to archive.
            If (FileList.Count > 0) Then

                ' The "/" in the date format is the current culture's date separator, so the
                ' stored dates follow that culture.
                Dim xmlMetaData As XElement = <meta_data>
                                                  <fields>
                                                      <field name=<%= STR_START_DATE %>><%= StartDate.ToString("yyyy/MM/dd") %></field>
                                                      <field name=<%= STR_END_DATE %>><%= EndDate.ToString("yyyy/MM/dd") %></field>
                                                  </fields>
                                              </meta_data>

                'Get zip file name to save to
                GalleNix.Common.SetDialogVisibility(Progress_Dialog, False)
                ' The progress dialog is hidden while the filename prompt is open. A Nothing
                ' result cancels the archive: Finally still removes the temporary files, and no
                ' result message is shown.
                ReturnFileName = GetArchiveFilename()
                If ReturnFileName Is Nothing Then Return False
                GalleNix.Common.SetDialogVisibility(Progress_Dialog, True)
                GalleNix.Common.SetWaitDialogCaption(Progress_Dialog, Translate.GetScreenText("Saving..."))

                Using oZipFile As ZipFile = New ZipFile(ReturnFileName)
                    oZipFile.CompressionLevel = Ionic.Zlib.CompressionLevel.BestCompression
                    oZipFile.Password = STR_JETBLUE

                    For Each kvp As KeyValuePair(Of String, String) In FileList
                        Dim totalsFile As String = kvp.Value
                        ' Each file is added at the zip root, and the entry is then renamed to the
                        ' dictionary key. This way the temporary file names never appear in the
                        ' archive.
                        Dim ZippedEntry As ZipEntry = oZipFile.AddFile(totalsFile, "")
                        ZippedEntry.FileName = kvp.Key
                    Next
                    oZipFile.AddEntry(STR_META_DATA, xmlMetaData.ToString)
                    oZipFile.Save()

                End Using
                ' Totals are removed from the database only after the zip has been saved, so a
                ' failed save leaves them in place.
                DeleteTotals(StartDate, EndDate, CurrentProject.DatabaseDesigns(0).Database)
                Result = True

                ' The last-archive time is stored as text in the current culture's full date-time
                ' pattern and saved immediately.
                MXSettings.App_LastTotalsArchiveDate = DateAndTime.Now().ToString(System.Globalization.DateTimeFormatInfo.CurrentInfo.FullDateTimePattern)
                MXSettings.SaveSettings()
            End If

            Return True
        Catch ex As Exception
            'This should really be always called via a worker thread, with callback
            'code that executes within the object to which Control belongs 
            'and passing the exception on. Then the caller can handle it as
            'they wish.
            If Threading.Thread.CurrentThread.ManagedThreadId = MainThreadID Then
                Throw
            End If
            m_Logger.Debug(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally

            Try
                ' Temporary export files are deleted whatever happened, including after a cancel
                ' or an exception. A failure to delete is only logged.
                If FileList IsNot Nothing Then
                    For Each kvp As KeyValuePair(Of String, String) In FileList
                        File.Delete(kvp.Value)
                    Next
                End If
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try
            GalleNix.Common.CloseDialog(Progress_Dialog)
            If bDisplayMsg Then
                ' Result is True only after a successful zip and deletion, so the prompt to open
                ' Explorer appears only then. The "nothing to archive" message needs an export
                ' that produced an empty list.
                If Result Then
                    Dim Answer As DialogResult = GalleNix.Common.ShowMessage(
                        String.Format(Translate.GetScreenText("Totals archived to {0}. Do you want to open a Windows Explorer window to the file?"), ReturnFileName), Translate.GetScreenText("Archive Totals"), MessageBoxButtons.YesNo,
                        MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)
                    If Answer = DialogResult.Yes Then
                        ShowInExplorer(ReturnFileName, True)
                    End If
                Else
                    If FileList IsNot Nothing Then
                        If FileList.Count = 0 Then
                            GalleNix.Common.ShowMessage(Translate.GetScreenText("There are no totals to Archive."),
                                        Translate.GetScreenText("Archive Totals"), MessageBoxButtons.OK, MessageBoxIcon.Information,
                                        MessageBoxDefaultButton.Button1, Me)
                        End If
                    End If
                End If
            End If
        End Try
        Return False
    End Function

End Class
