' Runs the main window's startup and shutdown steps and the handlers for its communications,
' maintenance, help and file menus. Most handlers log the click, check for an open project, and
' then either pass a CommunicationsEventArgs to DoCommunications or show a modal dialog. Long jobs
' share one pattern: a please-wait dialog is wrapped in a state object, a thread-pool work item is
' queued with it, and the dialog is shown modally, so the handler only continues once that dialog
' closes and then reads results back from the state object. Commands that change data usually
' close open editors first and end by clicking the PLU editor button. Export and email mark the
' scheduler state and pause autosave, and undo both in Finally.
Imports Database
Imports Database.Database
Imports Database_Editor
Imports GalleNix.MXSchedulerServiceFunctions
Imports System.IO
Imports GalleNix
Imports Localisation

Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Event Handlers"

    Private Sub FormMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The fade only runs when the general fade setting is on. Opacity is set outright
            ' afterwards either way.
            If MXSettings.Gen_Fade Then
                WindowControl.FadeIn(Handle, 0, 255)
            End If

            'we know from our msxml code that the fade in goes to 190, however it looks a lot sexier if it is all the same alpha
            Opacity = 255
        Catch ex As Exception
            ' A fade failure is logged and shown, but the Finally block still completes startup.
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally

            'initialise stuff that depends on the UI
            GetSchedulerStatus()
            ' The business state is only sent to the scheduler when initialisation returns True. A
            ' failure in that call is logged and shown, but it does not stop startup.
            If InitialiseMXScheduler() Then
                Try
                    MXSchedulerWSInterface.SetMXBusinessState(False)
                Catch ex As Exception
                    m_Logger.Error(ex.Message)
                    Dialog_Exception.ShowDialog(ex)
                End Try
            End If

            ' This runs in Finally so the splash is closed and disposed, and the main form is
            ' activated, even when the fade threw.
            GalleNix.Common.CloseDialog(Form_Splash)
            Form_Splash.Dispose() 'want them to manually call the Splash "class"
            Activate()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closing the project can refuse by returning False or can throw ApplicationException. Both
    ''' cancel the form close and skip the rest of this handler, so remote sessions stay up and no
    ''' log-off is sent.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not IsNothing(CurrentProject) AndAlso CurrentProject.IsOpen Then
            Try
                If Not CurrentProject.Close(False) Then
                    e.Cancel = True
                    Exit Sub
                End If
            Catch ex As ApplicationException
                m_Logger.Error(ex)
                Dialog_Exception.ShowDialog(ex)
                e.Cancel = True
                Exit Sub
            End Try
        End If

        ' Only reached when no project is open or the project closed without refusing.
        EditorManager.StopAllRemoteControlSessions()

        'tell MXScheduler we have closed
        If LoggedInUserRights.UserID <> "admin" Then
            ' The admin user never sends a log-off. For other users the command's result is not
            ' acted on.
            If SendCustomCommand(CustomCommandEnum.LogOffUser) Then
                'no need to poll
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each highlight change first hides the current hint. If the link just left was a sub-menu,
    ''' that menu is closed, and the new item's SuperTip is shown through the MRU tooltip
    ''' controller. Errors here are only logged, with no dialog, because this event fires again and
    ''' again while the user moves across the bars.
    ''' </summary>
    Private Sub BarManager_Main_HighlightedLinkChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.HighlightedLinkChangedEventArgs) Handles BarManager_Main.HighlightedLinkChanged
        Try
            'close the popup info; probably good to use this event for menu
            'merge process too
            ToolTipController_MRU.HideHint()

            ' A null link means nothing is highlighted now. The hint is already hidden, so there
            ' is nothing to show.
            If e.Link Is Nothing Then Exit Sub

            Dim l_CloseLink As DevExpress.XtraBars.BarSubItemLink = TryCast(e.PrevLink, DevExpress.XtraBars.BarSubItemLink)

            If Not l_CloseLink Is Nothing Then
                l_CloseLink.CloseMenu()
            End If

            ' Large buttons get no hint, but a sub-menu left behind has already been closed by
            ' this point.
            If TypeOf e.Link.Item Is DevExpress.XtraBars.BarLargeButtonItem Then Exit Sub

            Dim l_Info As New DevExpress.Utils.ToolTipControlInfo()
            l_Info.Object = e.Link.Item
            l_Info.SuperTip = e.Link.Item.SuperTip

            ToolTipController_MRU.ShowHint(l_Info)
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when no project is open. The communication type alone selects what
    ''' DoCommunications does.
    ''' </summary>
    Private Sub BarButtonItem_Send_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Send.ItemClick
        m_Logger.Info("Clicked Send")
        Try
            If Not IsNothing(CurrentProject) Then
                DoCommunications(Me, New CommunicationsEventArgs(CommunicationsEventArgs.CommunicationTypeEnum.Send))
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as Send, but it passes SendChanges.
    ''' </summary>
    Private Sub BarButtonItem_SendChanges_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_SendChanges.ItemClick
        m_Logger.Info("Clicked Send Changes")
        Try
            If Not IsNothing(CurrentProject) Then
                DoCommunications(Me, New CommunicationsEventArgs(CommunicationsEventArgs.CommunicationTypeEnum.SendChanges))
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to the merge-from-scale button, whatever the handler's name says. The confirmation's
    ''' last argument is True for every user except admin.
    ''' </summary>
    Private Sub BarButtonItem_Receive_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_MergeScale.ItemClick
        m_Logger.Info("Clicked Merge from Scale")
        Try
            Using l_dialog_ConfirmAdminAction As New DialogConfirmAdminAction(Application.ProductName, _
                        Translate.GetScreenText("Are you sure you want to load data from a scale into your MXBusiness database?"), _
                        False, LoggedInUserRights.UserID <> "admin")

                If l_dialog_ConfirmAdminAction.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' Open editors are closed before the merge starts. The Boolean result is not
                    ' used here.
                    EditorManager.CloseOpenEditors()
                    DoCommunications(Me, New CommunicationsEventArgs(CommunicationsEventArgs.CommunicationTypeEnum.Recieve))
                End If
            End Using
        Catch ex As DatabaseFailedToSaveException
            ' A failed save is logged by message only, with no exception dialog.
            m_Logger.Error(ex.Message)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            ' Finally reopens the PLU editor view in every case: after OK, after cancel, and after
            ' an error.
            BarButtonItem_PLUEditor.PerformClick()
        End Try
    End Sub

    ''' <summary>
    ''' The database is saved and the import wizard shown only when every editor could be closed. If
    ''' closing is refused, only the Finally click happens.
    ''' </summary>
    Private Sub BarButtonItem_MergeProject_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_MergeProject.ItemClick
        m_Logger.Info("Clicked Merge from Project")
        Try
            If Not CurrentProject Is Nothing Then
                If EditorManager.CloseOpenEditors() Then
                    CurrentProject.Database.Save(False)

                    Using dialog_ImportProjectWizard As New DialogImportProjectWizard
                        dialog_ImportProjectWizard.ShowDialog(Me)
                    End Using
                End If
            End If
        Catch ex As DatabaseFailedToSaveException
            m_Logger.Error(ex.Message)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            BarButtonItem_PLUEditor.PerformClick()
        End Try
    End Sub

    ''' <summary>
    ''' Passes CollectTotals to DoCommunications, and only when a project is open.
    ''' </summary>
    Private Sub BarButtonItem_CollectTotals_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_CollectTotals.ItemClick
        m_Logger.Info("Clicked Collect Totals")
        Try
            If Not IsNothing(CurrentProject) Then
                DoCommunications(Me, New CommunicationsEventArgs(CommunicationsEventArgs.CommunicationTypeEnum.CollectTotals))
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, GenerateAllChangeData runs on a pool thread with a state object that
    ''' holds the wait dialog. The modal ShowDialog keeps this handler waiting until the dialog
    ''' closes. AddedCount and ExceptionOccurred are then read from that same object.
    ''' </summary>
    Private Sub BarButtonItem_GenAllChangeData_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_GenAllChangeData.ItemClick
        m_Logger.Info("Clicked Generate All Change Data for All Peers")
        Try
            Dim l_GenerateChangeDataStateObject As GenerateChangeDataStateObject

            ' With no peers configured, nothing is queued and an information box explains why.
            If PeerManagement.Peers.Count > 0 Then
                ' Button2 makes No the default answer.
                If ABMessageBox.Show(
                                    "Are you sure you want to generate full change data for all known peers?",
                                    "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                    Using dialog_PleaseWait As New DialogPleaseWait(False)
                        dialog_PleaseWait.Caption = Translate.GetScreenText("Please wait...")
                        dialog_PleaseWait.Description = Translate.GetScreenText("Generating change data")
                        l_GenerateChangeDataStateObject = New GenerateChangeDataStateObject(dialog_PleaseWait)

                        m_Logger.Trace("Starting GenerateAllChangeData thread")
                        Threading.ThreadPool.QueueUserWorkItem(AddressOf GenerateAllChangeData, l_GenerateChangeDataStateObject)

                        dialog_PleaseWait.ShowDialog(Me)
                    End Using

                    If Not l_GenerateChangeDataStateObject Is Nothing Then
                        ' For example, 120 records and 3 peers give "Generated 120 change records
                        ' for 3 Peer(s)". The peer count is read again at this point, not taken
                        ' from when generation started.
                        If l_GenerateChangeDataStateObject.AddedCount > 0 Then
                            m_Logger.TraceFormat("Added {0} change records", l_GenerateChangeDataStateObject.AddedCount)
                            ABMessageBox.ShowNoTranslate(String.Format(Translate.GetScreenText("Generated {0} change records for {1} Peer(s)"), _
                                l_GenerateChangeDataStateObject.AddedCount, Database.PeerManagement.Peers.Count), Translate.GetScreenText("Done"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf Not l_GenerateChangeDataStateObject.ExceptionOccurred Then
                            ' Zero records with no exception means there was nothing to generate.
                            ' When an exception occurred, no message is shown here.
                            m_Logger.Trace("No data to generate")
                            ABMessageBox.Show("No data to generate", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            Else
                ABMessageBox.Show("There are no other Peers configured. Please set at least one other instance as a Peer and try again", "No Peers", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    Private Sub BarButtonItem_KnownPeers_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_KnownPeers.ItemClick
        m_Logger.Info("Clicked View Known Peers")
        Try
            ' The dialog is shown modally and then disposed. Nothing is read back from it.
            Using dialog_KnownPeers As New DialogKnownPeers
                dialog_KnownPeers.ShowDialog(Me)
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

#End Region

#Region "Plugins Menu"

    ''' <summary>
    ''' The confirmation's last argument is True for every user, admin included. The other admin
    ''' actions in this file pass True only for non-admin users.
    ''' </summary>
    Private Sub BarButtonItem_DeleteAllChangeData_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_DeleteAllChangeData.ItemClick
        m_Logger.Info("Clicked Delete All Change Data")

        Try
            Dim Caption As String = Translate.GetScreenText("Delete All Change Data")
            Dim Message As String = Translate.GetScreenText("This will delete ALL pending change data for all instances. Are you you sure you want to do this?")

            Dim l_Result As DialogResult
            Using l_ConfirmAdminAction As New DialogConfirmAdminAction(Caption, Message, False, True)
                l_Result = l_ConfirmAdminAction.ShowDialog(Me)
            End Using

            If l_Result = DialogResult.OK Then
                Dim l_GenerateChangeDataStateObject As GenerateChangeDataStateObject
                Using dialog_PleaseWait As New DialogPleaseWait(False)
                    dialog_PleaseWait.Caption = Translate.GetScreenText("Please wait...")
                    dialog_PleaseWait.Description = Translate.GetScreenText("Deleting All Change Data")
                    l_GenerateChangeDataStateObject = New GenerateChangeDataStateObject(dialog_PleaseWait)

                    m_Logger.Trace("Starting DeleteAllChangeData thread")
                    ' Uses the same wait-dialog pattern as change-data generation and reuses
                    ' GenerateChangeDataStateObject. Afterwards only ExceptionOccurred is read.
                    Threading.ThreadPool.QueueUserWorkItem(AddressOf DeleteAllChangeData, l_GenerateChangeDataStateObject)

                    dialog_PleaseWait.ShowDialog(Me)
                End Using

                If Not l_GenerateChangeDataStateObject Is Nothing Then
                    ' The success message appears only when the worker recorded no exception.
                    If Not l_GenerateChangeDataStateObject.ExceptionOccurred Then
                        m_Logger.Trace("Change data deleted")
                        ABMessageBox.Show("All change data deleted.", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Here the wait dialog itself, not a state object, is the work item's argument. The dialog is
    ''' shown with no owner and is not topmost.
    ''' </summary>
    Private Sub BarButtonItem_ResetChangeFlags_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ResetChangeFlags.ItemClick
        m_Logger.Info("Clicked Reset Change Flags")

        Try
            Me.Cursor = Cursors.WaitCursor
            ' This parses as (CurrentProject Is Nothing) = False, which means a project exists.
            If CurrentProject Is Nothing = False Then
                Dim Caption As String = Translate.GetScreenText("Reset Change Flags")
                Dim Message As String = Translate.GetScreenText("Resetting change flags will set the state of ALL data to unchanged. Are you sure you want to continue?")

                Using dialog_ConfirmAdminAction As New DialogConfirmAdminAction(Caption, Message, False, LoggedInUserRights.UserID <> "admin")

                    If dialog_ConfirmAdminAction.ShowDialog(Me) = DialogResult.OK Then

                        If EditorManager.CloseOpenEditors() Then

                            Using dialog_PleaseWait As New DialogPleaseWait()
                                dialog_PleaseWait.TopMost = False
                                dialog_PleaseWait.Caption = Translate.GetScreenText("Resetting change flags...")
                                Threading.ThreadPool.QueueUserWorkItem(AddressOf ResetChangeFlags, dialog_PleaseWait)
                                dialog_PleaseWait.ShowDialog()
                            End Using

                            ' The PLU editor is reopened only after a reset has run. Cancelling
                            ' the confirmation leaves the view as it was.
                            BarButtonItem_PLUEditor.PerformClick()

                        Else
                            ABMessageBox.Show("Cannot reset change flags while editing windows are open.", "Cancelled", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If

                End Using
            Else
                ABMessageBox.Show("There is no MXBusines data!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            ' The cursor is reset in Finally so an exception cannot leave the wait cursor showing.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only goes ahead when a project exists and DeletionsCount is above zero. Otherwise the
    ''' information message is shown.
    ''' </summary>
    Private Sub BarButtonItem_PurgeDeletions_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_PurgeDeletions.ItemClick
        m_Logger.Info("Clicked Purge Deletions")
        Try
            If Not IsNothing(CurrentProject) AndAlso CurrentProject.Database.DeletionsCount > 0 Then

                ' The caption is a constant and is passed untranslated, while the message goes
                ' through Translate.
                Const Caption As String = "Purge Deletions"
                Dim Message As String = Translate.GetScreenText("Purging deletions will remove them from MXBusiness but not from the scale. Are you sure you want to continue?")

                Using dialog_ConfirmAdminAction As New DialogConfirmAdminAction(Caption, Message, False, LoggedInUserRights.UserID <> "admin")

                    If dialog_ConfirmAdminAction.ShowDialog(Me) = DialogResult.OK Then

                        If EditorManager.CloseOpenEditors() Then

                            If EditorManager.CloseOpenEditors() Then
                                Using l_DatabaseWindowPurge As New DialogDatabasePurge()
                                    l_DatabaseWindowPurge.ShowDialog(Me)
                                End Using
                            End If

                            ' Runs after the purge dialog closes, whatever result it returned.
                            BarButtonItem_PLUEditor.PerformClick()

                        Else : ABMessageBox.Show("Cannot purge deletions while editing windows are open.", "Cancelled", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If
                End Using

            Else
                ABMessageBox.Show("There are no tables with records marked for deletion", "Nothing to delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    Private Sub BarButtonItem_DeleteAllData_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_DeleteAllData.ItemClick
        m_Logger.Info("Clicked Delete All Data")
        ' No confirmation or Try block wraps this call here.
        ResetMXBusiness(False, True)
    End Sub

#End Region

    Private Sub BarButtonItem_ImportFailedTotals_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ImportFailedTotals.ItemClick
        m_Logger.Info("Clicked Import Failed Totals")
        Try
            If Not IsNothing(CurrentProject) Then
                ' Passes ReprocessTotals to DoCommunications, and only when a project is open.
                DoCommunications(Me, New CommunicationsEventArgs(CommunicationsEventArgs.CommunicationTypeEnum.ReprocessTotals))
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    Private Sub BarButtonItem_Preferences_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Preferences.ItemClick
        m_Logger.Info("Clicked Preferences")
        Try
            Me.Cursor = Cursors.WaitCursor
            Using dialog_Preferences As New DialogPreferences()
                dialog_Preferences.ShowDialog(Me)
                ' Settings are reapplied whenever the dialog closes, including after Cancel.
                ApplySettings()
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BarButtonItem_Help_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_MXBHelp.ItemClick
        m_Logger.Info("Clicked Help")
        Try
            'Check if file exists with current language loaded, if not Show it in English.
            Dim fileName As String = String.Format("{0}{1}_{2}.chm", m_HelpFileLocation, "MXBusiness", MXSettings.Int_Language_UI)
            If Not File.Exists(fileName) Then
                fileName = String.Format("{0}{1}_English.chm", m_HelpFileLocation, "MXBusiness")
            End If

            ' Process.Start opens the .chm with its associated viewer. A Win32Exception from this
            ' call is reported as a missing help file and is not logged.
            Process.Start(fileName)

        Catch ex As ComponentModel.Win32Exception
            'call to process.start failed
            ABMessageBox.Show("Cannot find help file! Reinstalling the application may resolve the problem.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

#Region "File Menu"

    Private Sub BarButtonItem_ExportToMXi_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ExportToMXi.ItemClick
        m_Logger.Info("Clicked Export to MXi")

        Try
            ' The scheduler state is True only while exporting, and Finally always sets it back
            ' to False on every path.
            MXSchedulerWSInterface.SetMXBusinessState(True)
            ' Autosave is paused for the export. Finally restarts it only if a project is still
            ' open.
            PauseAutoSaveTimer()

            ' An empty MXI category blocks the export and offers to set the category instead.
            If CurrentProject.MXICategory <> String.Empty Then
                Dim l_ExportStateObject As ExportToMXiThreadStateObject = Nothing

                ' The flag is cleared before each run and read after the wait dialog closes. Only
                ' a True value set during the export leads to the backup.
                m_MXiExportOk = False
                Using dialog_PleaseWait As New DialogPleaseWait
                    Using dialog_SelectNetwork As New DialogSelectNetwork
                        If dialog_SelectNetwork.ShowDialog() = DialogResult.OK Then
                            l_ExportStateObject = New ExportToMXiThreadStateObject(dialog_PleaseWait, dialog_SelectNetwork.SelectedNetwork, dialog_SelectNetwork.LocalPrinterConfiguration)
                        Else
                            ' Cancelling network selection leaves the handler. The Using blocks
                            ' dispose both dialogs, and Finally still resets the timer, the view
                            ' and the scheduler state.
                            Exit Sub
                        End If
                    End Using

                    dialog_PleaseWait.Caption = Translate.GetScreenText("Backing up...")
                    ' The state object carries the wait dialog, the chosen network and the local
                    ' printer configuration to ExportCurrentDatabaseToMxi.
                    Threading.ThreadPool.QueueUserWorkItem(AddressOf ExportCurrentDatabaseToMxi, l_ExportStateObject)
                    dialog_PleaseWait.ShowDialog(Me)
                End Using

                If m_MXiExportOk Then
                    ' The backup runs only after the export reported success.
                    DoBackup(True, True, True, False, True)
                End If

            Else
                ' Yes opens project properties and then clicks Export again, which re-enters this
                ' handler. If the category is still empty, this prompt appears again. No and
                ' Cancel do nothing.
                If ABMessageBox.Show("The current project does not have a category set. Click on Yes to set this now.", "No category", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) = DialogResult.Yes Then
                    BarButtonItem_ProjectProperties.PerformClick()
                    BarButtonItem_ExportToMXi.PerformClick()
                End If
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            If Not CurrentProject Is Nothing Then
                BarButtonItem_PLUEditor.PerformClick()
                RestartAutoSaveTimer()
            End If

            ' The state reset has its own Try so that an error there cannot escape the Finally
            ' block.
            Try
                MXSchedulerWSInterface.SetMXBusinessState(False)
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves two buttons. The Export button calls DoSave(True) and the Save button
    ''' calls DoSave(False).
    ''' </summary>
    Private Sub BarButtonItem_Backup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Export.ItemClick, BarButtonItem_Save.ItemClick
        Try
            If e.Item Is BarButtonItem_Export Then
                m_Logger.Info("Clicked Backup")
                DoSave(True)
            ElseIf e.Item Is BarButtonItem_Save Then
                m_Logger.Info("Clicked Save")
                DoSave(False)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' There are two paths. When no file is chosen, the open project is backed up to a temporary
    ''' .mxb file and attached. Otherwise an existing file from the backup location is attached,
    ''' with its media stripped if requested.
    ''' </summary>
    Private Sub BarButtonItem_Email_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Email.ItemClick
        m_Logger.Info("Clicked Email")
        Dim RemoveMediaFromAttachment As Boolean
        Dim sBackupFileName As String = ""
        ' Keeps the exported file's path so the cleanup in Finally never deletes the user's own
        ' export.
        Dim sExportedFileName As String = ""

        Try
            Me.Cursor = Cursors.WaitCursor
            Using dialog_Email As New DialogEmailProject
                ' The state is set and autosave paused before the dialog is shown, so both hold
                ' even when the user cancels. Finally undoes both.
                MXSchedulerWSInterface.SetMXBusinessState(True)
                PauseAutoSaveTimer()

                If dialog_Email.ShowDialog() = DialogResult.OK Then
                    If dialog_Email.Filename = Nothing Then 'User wants to email the current project
                        If IsNothing(CurrentProject) = False Then
                            Using dialog_Wait As New DialogPleaseWait()

                                'build the new file name of the current project
                                sBackupFileName = String.Format("{0}{1}.mxb", TempLocation, CurrentProject.Text)

                                'before anything, delete the file first if it's already there
                                If File.Exists(sBackupFileName) Then
                                    ' Any earlier temporary copy with the same project name is
                                    ' removed, so the backup writes a fresh file.
                                    File.Delete(sBackupFileName)
                                End If

                                ' For example, a project named Shop produces Shop.mxb directly
                                ' under TempLocation. TempLocation must therefore end with a
                                ' separator.
                                Dim l_BackupStateObject As New BackupProjectThreadStateObject(CurrentProject, Me, dialog_Wait, sBackupFileName, _
                                    dialog_Email.IncludeMedia, False, True, False, False)

                                dialog_Wait.Caption = Translate.GetScreenText("Generating attachment...")
                                ' Same pattern as the other long jobs: the handler resumes only
                                ' after dialog_Wait closes, and then emails the file.
                                Threading.ThreadPool.QueueUserWorkItem(AddressOf BackupProject, l_BackupStateObject)
                                dialog_Wait.ShowDialog(Me)
                            End Using

                            EmailFile(sBackupFileName)
                            ' The project is opened again with Open(False) after the mail step.
                            CurrentProject.Open(False)
                        End If
                    Else 'User wants to email a previously exported file - not requiring open of the current project (just have to make sure that the file is there)
                        ' Unlike the temporary path, a backslash is inserted between the backup
                        ' location and the chosen name.
                        sBackupFileName = String.Format("{0}\{1}", MXSettings.App_BackupLocation, dialog_Email.Filename)
                        sExportedFileName = sBackupFileName

                        ' Remove Media from Attachment
                        If dialog_Email.IncludeMedia = False Then
                            RemoveMediaFromAttachment = True
                            ' RemoveMediaFromBackup returns a new path. From here sBackupFileName
                            ' differs from sExportedFileName, so Finally deletes this stripped
                            ' copy but not the export.
                            sBackupFileName = ProjectFunctions.RemoveMediaFromBackup(sBackupFileName)
                        End If
                        EmailFile(sBackupFileName)
                    End If
                End If
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            If Not CurrentProject Is Nothing Then
                BarButtonItem_PLUEditor.PerformClick()
                RestartAutoSaveTimer()
            End If

            Try
                MXSchedulerWSInterface.SetMXBusinessState(False)
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try

            'Delete the temp file once it's been emailed
            Try
                ' Paths are compared case-insensitively. An export emailed with its media kept has
                ' the same name on both variables, so it is left in place.
                If File.Exists(sBackupFileName) AndAlso Not String.Equals(sBackupFileName, sExportedFileName, StringComparison.OrdinalIgnoreCase) Then
                    File.Delete(sBackupFileName)
                End If
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try
            ' The cursor is reset last, after the temporary file cleanup has run or failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
