Imports System.IO
Imports System.ServiceModel
Imports System.Threading
Imports Database
Imports GalleNix
Imports Localisation

''' <summary>
''' The members the other pieces of FormMain call: UI-thread helpers and prompts, the thread-pool
''' entry points, the IPC host, and the handlers of the debug menu.
''' </summary>
Partial Public Class FormMain

    Private m_IPCHost As ServiceHost

#Region "Start"

    ''' <summary>
    ''' State arrives as a boxed Boolean from the thread-pool queue, so CBool unwraps it. Any
    ''' failure is only logged, and startup carries on without remote control.
    ''' </summary>
    Private Sub InitialiseRemoteControl(ByVal State As Object)
        Try
            EditorManager.InitialiseRemoteControl(CBool(State))
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hosts IMXBusinessIPC for import.exe on the address its proxy uses.
    ''' </summary>
    Private Sub InitializeIPCServer()
        ' The address ends with the long instance name, so each installed instance gets its own
        ' endpoint. That name must match the one the import tool's proxy builds. If Open fails,
        ' the error is logged and the application runs without the host.
        Try
            Dim Address As String = String.Format("http://localhost:8732/MXBusiness/{0}", IniFile.GetLongInstanceName())
            Dim Binding As New BasicHttpBinding()
            ' Both timeouts are eight hours, so a long import call is not cut off while the
            ' database is taken in and saved.
            Binding.SendTimeout = New TimeSpan(8, 0, 0)
            Binding.ReceiveTimeout = New TimeSpan(8, 0, 0)

            ' The host is built from the server type rather than an instance. With
            ' InstanceContextMode.Single and ConcurrencyMode.Single, one server object handles all
            ' calls, one at a time.
            m_IPCHost = New ServiceHost(GetType(MXBusinessIPCServer))
            m_IPCHost.AddServiceEndpoint(GetType(IMXBusinessIPC), Binding, Address)
            m_IPCHost.Open()
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the scheduler service to initialise; False when it is not running.
    ''' </summary>
    Private Function InitialiseMXScheduler() As Boolean
        Return MXSchedulerServiceFunctions.SendCustomCommand(MXSchedulerServiceFunctions.CustomCommandEnum.Initialise)
    End Function

    ''' <summary>
    ''' Fills "Execute Scheduled Tasks" with one item per scheduled task.
    ''' </summary>
    Private Sub SetupScheduledTasksOnMenu()
        ' Existing links are cleared first, so calling this again rebuilds the list instead of
        ' appending duplicates.
        BarSubItem_ScheduledTasks.ItemLinks.Clear()
        ' ToList reads every task row before any menu item is made. The caption is the translated
        ' name of the task's TYPE enum member.
        For Each Task As SCHEDULED_TASKS In SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.ToList()
            Dim Item As New DevExpress.XtraBars.BarButtonItem(BarManager_Main, Translate.GetScreenText(System.Enum.GetName(GetType(ScheduledTask.Type), Task.TYPE)))
            Item.Tag = Task.ID
            ' The handler reads the task ID from the item's Tag when it is clicked and converts it
            ' to Long for the scheduler call.
            AddHandler Item.ItemClick, Sub(s, e) MXSchedulerWSInterface.ExecuteTask(CLng(e.Item.Tag))
            BarSubItem_ScheduledTasks.AddItem(Item)
        Next
        ' Links lists the places where the sub-menu itself appears. A count of zero means it is
        ' not on any menu yet, so it is attached under Utilities once, and later calls do not add
        ' it twice.
        If BarSubItem_ScheduledTasks.Links.Count = 0 Then BarSubItem_Utilities.AddItem(BarSubItem_ScheduledTasks)
    End Sub

    ''' <summary>
    ''' Adds the upgrade wizard's two modes to Utilities: the project's network scales, and scales found by scanning (ad hoc).
    ''' </summary>
    Private Sub SetupUpgradeOnMenu()
        ' False comes first, so the network-scales item is added before the scanning item.
        For Each Adhoc As Boolean In {False, True}
            Dim Item As New DevExpress.XtraBars.BarButtonItem(BarManager_Main, If(Adhoc, "Upgrade Scales by Scanning...", "Upgrade Network Scales..."))
            AddHandler Item.ItemClick, Sub(s, e) DialogUpgradeWizard.RunWizard(Me, Adhoc)
            ' The second argument starts a group only for the non-ad-hoc item, which puts a
            ' separator above the pair.
            BarSubItem_Utilities.ItemLinks.Add(Item, Not Adhoc)
        Next
    End Sub

    Private Sub CheckMultistoreAllowed()
        Dim Allowed As Boolean
        Try
            ' Only an ApplicationException counts as "not allowed". Any other exception propagates
            ' to the caller.
            Allowed = LoggedInUserRights.IsMultiStoreFeatureSetAllowed()
        Catch ex As ApplicationException
            Allowed = False
        End Try
        If Not Allowed Then BarButtonItem_BandManagement.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
    End Sub

#End Region

#Region "UI thread helpers"

    Private Sub SetWindowTitle()
        ' Invoke is synchronous, so a worker thread waits here until the title has been set on the
        ' UI thread.
        If InvokeRequired Then
            Invoke(New SetWindowTitle_CallBack(AddressOf SetWindowTitle))
            Return
        End If
        If CurrentProject Is Nothing Then
            Text = Translate.GetScreenText(GlobalLicenseDetails.Name)
        Else
            ' With a project open, the title is "<translated licence name> - <project text>".
            ' Without one, it is just the licence name.
            Text = String.Format("{0} - {1}", Translate.GetScreenText(GlobalLicenseDetails.Name), CurrentProject.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enables the items that need an open project.
    ''' </summary>
    Private Sub SetUIEnableState(ByVal Enabled As Boolean)
        If InvokeRequired Then
            Invoke(New SetUIEnableState_CallBack(AddressOf SetUIEnableState), Enabled)
            Return
        End If
        ' Every item on the project bar is switched, as well as the listed items that live on
        ' other menus.
        For Each Link As DevExpress.XtraBars.BarItemLink In Bar_Project.ItemLinks
            Link.Item.Enabled = Enabled
        Next
        For Each Item As DevExpress.XtraBars.BarItem In New DevExpress.XtraBars.BarItem() {BarSubItem_Data, BarButtonItem_Save, BarButtonItem_Export, BarButtonItem_Email,
                BarButtonItem_ExportToMXi, BarButtonItem_ProjectProperties, BarButtonItem_ConvertData, BarButtonItem_Network, BarButtonItem_Send,
                BarButtonItem_SendChanges, BarButtonItem_CollectTotals, BarButtonItem_BandManagement, BarButtonItem_MergeScale, BarButtonItem_MergeProject}
            Item.Enabled = Enabled
        Next
        ' The title is refreshed too, so opening or closing a project updates it in the same call.
        SetWindowTitle()
    End Sub

    Private Sub PerformClick(ByVal Button As DevExpress.XtraBars.BarButtonItem)
        If InvokeRequired Then
            Invoke(New PerformClick_CallBack(AddressOf PerformClick), Button)
        Else
            ' Runs the button's click handlers on the UI thread, as if the user had clicked it.
            Button.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' While MXBusiness is locked (Network Centre open) the docked editors take no input.
    ''' </summary>
    Private Sub SetOpenFormGridstatuses(ByVal Locked As Boolean)
        ' There is no InvokeRequired check here, so callers must already be on the UI thread. Each
        ' docked form is enabled or disabled as a whole.
        For Each Content As WeifenLuo.WinFormsUI.Docking.IDockContent In DockPanel_Main.Contents
            Content.DockHandler.Form.Enabled = Not Locked
        Next
    End Sub

    Private Function GetExcelFilename() As String
        ' When called from a worker thread, the call is marshalled to the UI thread and the worker
        ' blocks until the dialog closes. Nothing means the user cancelled.
        If InvokeRequired Then Return CStr(Invoke(New GetExcelFilename_CallBack(AddressOf GetExcelFilename)))
        ' Clears the previous selection so the dialog does not offer the last file name again.
        SaveFileDialog_Excel.FileName = ""
        If SaveFileDialog_Excel.ShowDialog(Me) = DialogResult.OK Then Return SaveFileDialog_Excel.FileName
        Return Nothing
    End Function

    Private Function GetExportLocation() As String
        If InvokeRequired Then Return CStr(Invoke(New GetExportLocation_CallBack(AddressOf GetExportLocation)))
        ' The folder browser is not reset, so it opens on the last folder chosen.
        If FolderBrowserDialog_Export.ShowDialog(Me) = DialogResult.OK Then Return FolderBrowserDialog_Export.SelectedPath
        Return Nothing
    End Function

    Private Function SelectArchiveFile() As String
        If InvokeRequired Then Return CStr(Invoke(New SelectArchiveFile_CallBack(AddressOf SelectArchiveFile)))
        ' Clears the last name so a new archive has to be picked each time.
        OpenFileDialog_Archive.FileName = ""
        If OpenFileDialog_Archive.ShowDialog(Me) = DialogResult.OK Then Return OpenFileDialog_Archive.FileName
        Return Nothing
    End Function

    Private Function GetArchiveFilename() As String
        If InvokeRequired Then Return CStr(Invoke(New GetArchiveFilename_CallBack(AddressOf GetArchiveFilename)))
        SaveFileDialog_Archive.FileName = ""
        If SaveFileDialog_Archive.ShowDialog(Me) = DialogResult.OK Then Return SaveFileDialog_Archive.FileName
        Return Nothing
    End Function

#End Region

#Region "Thread-pool entry points"

    Private Sub ExportTotalsEntryPoint(ByVal State As Object)
        ' The queued state must be a List(Of Object), or CType throws InvalidCastException on the
        ' worker thread.
        ExportTotals(CType(State, List(Of Object)))
    End Sub

    Private Sub ArchiveTotalsEntryPoint(ByVal State As Object)
        ArchiveTotals(CType(State, List(Of Object)))
    End Sub

    Private Sub RestoreArchiveEntryPoint(ByVal State As Object)
        RestoreArchivedTotals(CType(State, List(Of Object)))
    End Sub

    ''' <summary>
    ''' Saves the database and writes its scale data (MXI.BIN) for the export; DoBackup then writes the MXi export file.
    ''' </summary>
    Private Sub ExportCurrentDatabaseToMxi(ByVal State As Object)
        ' The state object carries the chosen network and the wait dialog that the UI thread is
        ' showing.
        Dim StateObject As ExportToMXiThreadStateObject = CType(State, ExportToMXiThreadStateObject)
        Try
            ' Saves first so that the export reads the stored tables rather than unsaved edits.
            CurrentProject.Database.Save(False)
            ' The scale data of the selected network's type goes into MXI.BIN beside the project; the export packs it.
            JobManager.JobBuilder.ExportDatabaseToMxi(CurrentProject.Location, CurrentProject.Database, JobManager.JobBuilder.GetTableNamesFromTableList(JobManager.JobBuilder.GetDefaultSendTableList(CurrentProject.Database)),
                                                      StateObject.SelectedNetwork.NetworkType, StateObject.SelectedNetwork.NetworkVersion)
            ' The caller reads m_MXiExportOk after the wait dialog closes to decide whether
            ' DoBackup goes ahead.
            m_MXiExportOk = True
        Catch ex As Exception
            m_MXiExportOk = False
            ' The wait dialog is hidden before the error is shown so that it does not cover the
            ' exception dialog. Finally then closes it on both paths.
            GalleNix.Common.SetDialogVisibility(StateObject.WaitDialog, False)
            m_Logger.Error(ex)
            GalleNix.Common.ShowException(ex, Dialog_Exception, Me)
        Finally
            GalleNix.Common.CloseDialog(StateObject.WaitDialog)
        End Try
    End Sub

#End Region

#Region "Projects"

    Private Sub EmailFile(ByVal Filename As String)
        ' Only the Exchange setting selects Exchange. Any other value sends through SMTP, with
        ' this form as the owner.
        If MXSettings.Email_Type = STR_EXCHANGE Then
            EmailSender.SendExchangeMail(Filename)
        Else
            EmailSender.SendSMTPEmail(Me, Filename)
        End If
    End Sub

    ''' <summary>
    ''' Imports a project file (asking for one when Filename is empty) and opens it.
    ''' </summary>
    Private Sub ImportProject(ByVal Filename As String)
        Try
            ' Autosave is paused so that it cannot fire during the import.
            PauseAutoSaveTimer()
            If ProjectFunctions.ImportProject(Me, True, Filename) Then
                OpenCurrentProject()
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        Finally
            ' Autosave restarts only if a project is open afterwards, whether the import
            ' succeeded, failed or was cancelled.
            If CurrentProject IsNot Nothing Then RestartAutoSaveTimer()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the project and removes its folder; runs off the UI thread (File > New).
    ''' </summary>
    Private Sub ClearProjectData(ByVal ProjectToClear As Project)
        If ProjectToClear Is Nothing Then Return
        ' The project is closed before its folder is deleted.
        ProjectToClear.Close(True)
        ScaleProjects.Delete(ProjectToClear, False)
    End Sub

    ''' <summary>
    ''' After the change flags are reset, every network is up to date.
    ''' </summary>
    Private Sub ClearChangeFlagsForAllNetworks()
        ' ToList loads every network before any timestamp changes. Every network gets the same
        ' current time, and one SaveChanges commits them all.
        For Each Network As NETWORK In SQLCEDatabaseFunctions.DB1Context.NETWORKs.ToList()
            Network.TIMESTAMP = Date.Now
        Next
        SQLCEDatabaseFunctions.DB1Context.SaveChanges()
    End Sub

    ''' <summary>
    ''' Deletes all data: closes the project, resets the SQL databases (all of them when
    ''' FullReset) and closes MXBusiness, which starts from the first-run wizard next time.
    ''' </summary>
    Private Sub ResetMXBusiness(ByVal FullReset As Boolean, ByVal Confirm As Boolean)
        Try
            If Confirm Then
                ' The final argument is True for any user whose ID is not "admin". Cancelling the
                ' dialog leaves all data untouched.
                Using dialog_ConfirmAdminAction As New DialogConfirmAdminAction(Translate.GetScreenText("Delete ALL data"), Translate.GetScreenText("All projects and data will be deleted. Are you sure you want to continue?"), False, LoggedInUserRights.UserID <> "admin")
                    If dialog_ConfirmAdminAction.ShowDialog(Me) <> DialogResult.OK Then Return
                End Using
            End If
            ' If an editor refuses to close, the reset stops before anything is deleted.
            If Not EditorManager.CloseOpenEditors() Then Return

            PauseAutoSaveTimer()
            Dim ProjectToClear As Project = CurrentProject
            ' The project folder is deleted only when CloseProject succeeds. If closing fails, the
            ' folder is kept, but the SQL reset below still runs.
            If ProjectToClear IsNot Nothing AndAlso CloseProject(True) Then
                CurrentProject = Nothing
                ScaleProjects.Delete(ProjectToClear, False)
            End If
            ' FullReset picks between resetting all SQL databases and resetting only some of them.
            ScaleProjects.ResetSQLDB(FullReset)

            ABMessageBox.Show("All data has been deleted. MXBusiness will now close.", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Closing the main form ends the application after the reset.
            Close()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

#End Region

#Region "Debug menu"

    Private Sub BarButtonItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' Counts rows whose change flag is anything but Unchanged. Tables without the flag column
        ' are skipped.
        Dim Count As Integer = 0
        For Each Table As MXTable In CurrentProject.Database.Tables
            If Table.Columns.Contains(GalrorenCol.STR_CF_LONGNAME) Then
                For Each Row As DataRow In Table.Rows
                    ' Deleted rows are skipped because reading their current values throws. Null
                    ' flags are skipped as well. For example, two rows flagged Added and one
                    ' Unchanged give "2 changed rows".
                    If Row.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(Row(GalrorenCol.STR_CF_LONGNAME)) AndAlso CInt(Row(GalrorenCol.STR_CF_LONGNAME)) <> ChangeFlags.Unchanged Then Count += 1
                Next
            End If
        Next
        ABMessageBox.ShowNoTranslate(String.Format("{0} changed rows", Count), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ' Changes are accepted only after every editor has closed, so no open grid holds pending
        ' edits.
        If EditorManager.CloseOpenEditors() Then CurrentProject.Database.AcceptChanges(False)
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        ResetMXBusiness(True, True)
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        MXSchedulerServiceFunctions.InstallSchedulerService(ApplicationLocation)
        ' Refreshes the shown scheduler status after installing the service.
        GetSchedulerStatus()
    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        MXSchedulerServiceFunctions.RemoveSchedulerService(ApplicationLocation)
        ' Refreshes the shown scheduler status after removing the service.
        GetSchedulerStatus()
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        If Not EditorManager.CloseOpenEditors() Then Return
        ' Every row is marked Deleted, then purged from each table and saved. The result is an
        ' empty project database.
        CurrentProject.Database.SetAllChangeFlags(ChangeFlags.Deleted, False)
        For Each Table As MXTable In CurrentProject.Database.Tables
            Table.PurgeDeletions()
        Next
        CurrentProject.Database.Save(False)
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        ' Raised on purpose to exercise the UI thread's unhandled-exception handling.
        Throw New Exception("Unhandled exception thrown on the main thread (debug menu)")
    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        ' Unlike the item above, this only flags rows as Deleted, without purging or saving them.
        CurrentProject.Database.SetAllChangeFlags(ChangeFlags.Deleted, False)
    End Sub

    ''' <summary>
    ''' Puts an error on the first non-key column of each table's first row (as validation does for
    ''' an invalid value), so that the database errors show.
    ''' </summary>
    Private Sub BarButtonItem10_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        For Each Table As MXTable In CurrentProject.Database.Tables
            If Table.Rows.Count > 0 Then
                ' Exit For leaves only the column loop, so each table with rows gets exactly one
                ' error. For example, with an ID key, a read-only column and then Name, the error
                ' goes on Name in row 0.
                For Each Column As MXColumn In Table.Columns.OfType(Of MXColumn)
                    If Not Table.PrimaryKey.Contains(Column) AndAlso Not Column.ReadOnly Then
                        Table.Rows(0).SetColumnError(Column, "Error caused from the debug menu")
                        Exit For
                    End If
                Next
            End If
        Next
        ' The dialog is disposed when the Using block ends.
        Using databaseErrors As New DialogDatabaseErrors
            databaseErrors.ShowDialog(Me)
        End Using
    End Sub

    Private Sub BarButtonItem11_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        SQLCEDatabaseFunctions.PurgeTotals()
    End Sub

    Private Sub BarButtonItem15_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem15.ItemClick
        ' The exception is thrown on a thread-pool thread, which tests the handling of
        ' background-thread failures.
        ThreadPool.QueueUserWorkItem(Sub(s) Throw New Exception("Unhandled exception thrown on a background thread (debug menu)"))
    End Sub

    Private Sub BarButtonItem_PrinterEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_PrinterEditor.ItemClick
        EditorManager.LaunchPrinterEditor()
    End Sub

#End Region

End Class

''' <summary>
''' The IMXBusinessIPC service: import.exe asks MXBusiness to take in or accept the changes it
''' wrote to the database.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class MXBusinessIPCServer
    Implements IMXBusinessIPC

    Public Sub ImportChangeDataAndSave() Implements IMXBusinessIPC.ImportChangeDataAndSave
        ' Pulls in the change data the import tool wrote, then saves, so both steps finish before
        ' the call returns.
        ChangeDataManagement.ImportChanges(CurrentProject.Database, True)
        CurrentProject.Database.Save(False)
    End Sub

    Public Sub AcceptChangesAndSave() Implements IMXBusinessIPC.AcceptChangesAndSave
        ' Accepts all pending changes and saves them. The single-instance, single-concurrency
        ' behaviour means this never overlaps the import call.
        CurrentProject.Database.AcceptChanges(False)
        CurrentProject.Database.Save(False)
    End Sub

End Class
