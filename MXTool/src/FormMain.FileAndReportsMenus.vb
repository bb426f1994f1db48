' Menu and ribbon click handlers of the main form for the File, Help, Window and Reports commands.
' Most of them log the click, set a wait cursor, show a modal dialog and report any failure
' through Dialog_Exception. Commands that change shared data first lock MXBusiness through
' MXSchedulerWSInterface.SetMXBusinessState(True, False) and always unlock it in a Finally block.
' Some of them also pause the auto-save timer. Long jobs run on a worker thread while a
' DialogPleaseWait splash blocks the UI, and the splash is passed to the worker inside its
' parameters.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraLayout
Imports DevExpress.Skins

Imports GalleNix
Imports GalleNix.ButtonsAndColours

Imports System.IO
Imports System.Reflection
Imports System.ServiceModel
Imports Database
Imports Database.LoggedInUserRights
Imports Localisation

Imports ABMessageBox = GalleNix.ABMessageBox
Imports System.Device.Location

Imports Ionic.Zip

Imports StringExtension

Imports MXUserService.Json
Imports MXUserService

Imports MXBusiness.SystemLogs

Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

#End Region

#Region "Bar button event handlers"

#Region "File Menu"


    ''' <summary>
    ''' Zips every *.log file in the application data Logs folder into a temporary archive, passes
    ''' it to EmailFile, and deletes it afterwards. If there are no log files, nothing is sent and
    ''' no message is shown.
    ''' </summary>
    Private Sub BarButtonItem_EmailLogs_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_EmailLogs.ItemClick
        m_Logger.Info("Clicked Email Application Logs")
        Dim strZipLogFilename As String = ""
        ' A missing Logs folder makes Directory.GetFiles throw. That error is reported by the
        ' Catch block, and no zip is created.
        Dim strLogsDirectory As String = Path.Combine(ApplicationDataLocation, "Logs")

        Try

            ' Anything to send?
            Me.Cursor = Cursors.WaitCursor
            Dim astrFiles As String() = Directory.GetFiles(strLogsDirectory, "*.log")

            ' The zip name is the temp path, then "Logs", then the date and a 12-hour (hh) time
            ' with hyphens. Two runs at the same second, or exactly twelve hours apart on the same
            ' day, would produce the same name.
            If astrFiles.Count > 0 Then
                m_Logger.DebugFormat("Found {0} to email", astrFiles.Count)
                ' Temp file to store the log files.
                strZipLogFilename = String.Format("{0}Logs {1:yyyy-MM-dd hh-mm-ss}.zip", Path.GetTempPath, Now())

                Using LogsZip As New ZipFile

                    For Each strFile In astrFiles

                        m_Logger.Debug("Log file " + strFile)

                        LogsZip.AddFile(strFile)

                    Next

                    ' The archive must be saved and the Using block closed before EmailFile runs,
                    ' so the file is complete on disk when it is attached.
                    LogsZip.Save(strZipLogFilename)

                End Using

                m_Logger.DebugFormat("Generated file {0}, generating email", strZipLogFilename)

                EmailFile(strZipLogFilename)

            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            ' Delete temp file.
            If strZipLogFilename <> "" Then
                ' The delete runs after EmailFile returns, so EmailFile must be finished with the
                ' file by then. A failed delete is only logged, so it cannot hide an earlier error
                ' or skip the cursor reset.
                Try
                    File.Delete(strZipLogFilename)
                Catch ex As Exception
                    m_Logger.Error(ex)
                End Try
            End If
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Opens the project properties dialog in edit mode, seeded with the current project's values.
    ''' Only the customer, project name and MXI category are copied back. Scale and version are
    ''' passed in but not read back here.
    ''' </summary>
    Private Sub BarButtonItem_ProjectProperties_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ProjectProperties.ItemClick
        m_Logger.Info("Clicked Project Properties")

        Try
            Using frmNewProject As New DialogProjectProperties(DialogProjectProperties.UpdateModeEnum.EditProperties, _
                                                               CurrentProject.Scale, _
                                                               CurrentProject.Version, _
                                                               CurrentProject.Customer, _
                                                               CurrentProject.ProjectName, _
                                                               CurrentProject.MXICategory)

                ' Edit the name of the project.
                If frmNewProject.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                    ' Save the changes
                    CurrentProject.Customer = frmNewProject.CustomerName
                    CurrentProject.ProjectName = frmNewProject.ProjectName
                    CurrentProject.MXICategory = frmNewProject.MXiCategory

                    ' Saves before refreshing the title, so the title bar shows the name that was
                    ' just saved.
                    CurrentProject.Save()

                    SetWindowTitle()

                End If
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Converts the current project's data after an admin confirmation. MXBusiness stays locked and
    ''' auto-save stays paused for the whole operation, and both are released in Finally whatever
    ''' the outcome.
    ''' </summary>
    Private Sub BarButtonItem_ConvertData_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ConvertData.ItemClick
        m_Logger.Info("Clicked Convert")
        ' Starts as False. Only a cancelled confirmation sets it to True, so the project is
        ' reopened after a successful conversion, after an ApplicationException and after any
        ' other exception.
        Dim blnClose As Boolean
        Dim strText As String
        Try

            strText = Translate.GetScreenText("Please confirm that you want to convert the data." & vbCrLf & vbCrLf & "Note when converting from one scale family to another, i.e. XTRA to XS, all configured scales will be deleted from MXBusiness.")
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Locking happens before the confirmation dialog, so it is also undone when the user
            ' cancels. The Finally block always unlocks.
            MXSchedulerWSInterface.SetMXBusinessState(True, False)
            PauseAutoSaveTimer()

            Using configFrm As New Database_Editor.DialogConfirmAdminAction(Translate.GetScreenText("Confirm"), strText, True, LoggedInUserRights.UserID <> "admin")

                If configFrm.ShowDialog(Me) = DialogResult.OK Then

                    blnClose = False
                    ProjectFunctions.ConvertProject(Me, CurrentProject, True)
                    ' Reloads the project file data after conversion so the in-memory project
                    ' matches what ConvertProject wrote.
                    CurrentProject.RefreshProjectFileData()

                Else

                    blnClose = True

                End If

            End Using

        Catch ex As ApplicationException
            m_Logger.Error(ex)
            blnClose = False
            Dialog_Exception.ShowDialog(ex, False, False)

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally

            ' On a cancelled conversion nothing changed, so the reopen is skipped. In every other
            ' case OpenCurrentProject rebuilds the UI from the project as it now stands.
            If Not blnClose Then
                OpenCurrentProject()
            End If

            RestartAutoSaveTimer()

            ' The unlock has its own Try, so a scheduler service failure is only logged and the
            ' cursor is still reset.
            Try
                MXSchedulerWSInterface.SetMXBusinessState(False, False)
            Catch ex As System.Exception
                m_Logger.Error(ex)
            End Try

            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Replaces the current project with a blank one. The user may first save or cancel. The data
    ''' is cleared on a worker thread behind a splash, and then the first-run wizard sets up the new
    ''' project.
    ''' </summary>
    Private Sub BarButtonItem_New_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_New.ItemClick
        m_Logger.Info("Clicked New")

        Try

            m_Logger.Debug("Creating new project")

            ' New project
            If CurrentProject IsNot Nothing Then

                ' Check if they want to save the project first.
                Dim dlgResult As DialogResult = ABMessageBox.Show("Do you want to save the current project before creating a new one? If you choose not to save then ALL current data will be permanently lost.", _
                                                                  "Save", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                ' Yes saves, Cancel leaves, and No goes on and discards the current data.
                If dlgResult = Windows.Forms.DialogResult.Yes Then

                    m_Logger.Debug("Saving current project")

                    ' Save this project.
                    If Not DoSave(Not LoggedInUserRights.IsSecuredFunctionAllowed(SecuredFunctionsEnum.SaveProject)) Then

                        m_Logger.Debug("User cancelled saving the current project")

                        ' User has cancelled the operation
                        Exit Sub

                    End If

                ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then

                    m_Logger.Debug("User cancelled project creation")

                    ' Exit
                    Exit Sub

                Else

                    m_Logger.Debug("User chose to continue without saving current project")

                    ' Else don't save and continue with the new proejct.

                End If

            End If

            Using Splash As New DialogPleaseWait(0)
                Try
                    ' Set on the worker thread and read here after Join, so its value is final
                    ' when the wizard check runs.
                    Dim bJustInstalled As Boolean

                    Splash.Caption = Translate.GetScreenText("Clearing data...")
                    Splash.TopMost = False

                    Dim myThread As Threading.Thread = New Threading.Thread( _
                    Sub()
                        Try
                        ' Clean up previous project.
                        ClearProjectData(CurrentProject)

                        ' Setup a new, blank, project.
                        CurrentProject = New Project()
                        bJustInstalled = True
                        Finally
                            ' The splash is closed in the worker's Finally so that
                            ' Splash.ShowDialog on the UI thread returns even if the clear or the
                            ' new Project fails.
                            GalleNix.Common.CloseDialog(Splash)
                        End Try
                    End Sub)

                    myThread.Start()
                    ' ShowDialog blocks the UI thread until the worker closes the splash. Join
                    ' then waits for the thread to end before its results are used.
                    Splash.ShowDialog(Me)
                    myThread.Join()

                    ' Has the user just been running the  new project wizard?
                    If bJustInstalled Then

                        ' Select device and system
                        Using ips As New DialogFirstRunWizard
                            ips.ShowDialog(Me)
                        End Using

                        ' Open this project.
                        If Not IsNothing(CurrentProject) Then
                            ' The wizard may leave CurrentProject as Nothing, so the project is
                            ' only opened when one exists.
                            OpenCurrentProject()
                        End If

                    End If

                Catch ex As Exception

                    ' Errors from the wizard or OpenCurrentProject are handled here: the splash is
                    ' closed and the error shown, and the outer Catch is not reached.
                    Splash.Close()
                    Dialog_Exception.ShowDialog(ex, False, False)

                End Try
            End Using

        Catch ex As Exception

            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)

        Finally

            ' Runs on every exit path, including the early Exit Sub branches above. It refreshes
            ' the scheduler status and, only if InitialiseMXScheduler succeeds, unlocks
            ' MXBusiness.
            GetSchedulerStatus()

            If InitialiseMXScheduler() Then

                Try
                    MXSchedulerWSInterface.SetMXBusinessState(False, False)
                Catch ex As System.Exception
                    m_Logger.Error(ex.Message)
                    Dialog_Exception.ShowDialog(ex, False, False)
                End Try

            End If

        End Try

    End Sub

    Private Sub BarButtonItem_Restore_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Restore.ItemClick
        m_Logger.Info("Clicked Restore")
        ' Imports a project and passes no file path. The MRU handler below passes a stored path
        ' instead.
        ImportProject("")
    End Sub

    ''' <summary>
    ''' Handles clicks on most-recently-used entries, whose Tag holds the project file path.
    ''' </summary>
    Private Sub MRUItemClicked(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        m_Logger.InfoFormat("Clicked Most Recently Used ({0})", e.Item.Tag)
        If File.Exists(e.Item.Tag) Then
            ImportProject(e.Item.Tag)
        Else
            ' project no longer exists as it has been deleted.
            ABMessageBox.Show("The project no longer exists.", "Missing project", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Removes a stale entry so the missing project is not offered again.
            Globals.MRUProjectManager.Remove(e.Item)
        End If
    End Sub

    ''' <summary>
    ''' Shared by both scheduled-task menu items. MXBusiness is locked while the editor is open.
    ''' </summary>
    Private Sub BarButtonItem_ScheduledTaskManager_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ScheduledTaskManager.ItemClick, BarButtonItem_ScheduledTask_Menu.ItemClick
        m_Logger.Info("Clicked Scheduled Task Editor")

        Try
            ' Indicate that MXBusiness is locked.
            MXSchedulerWSInterface.SetMXBusinessState(True, False)

            ' Show dialog.
            Using dialog As New Database_Editor.DialogMXScheduleEditor
                dialog.ShowDialog(Me)
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)

        Finally
            ' Unlock project.
            Try
                MXSchedulerWSInterface.SetMXBusinessState(False, False)
            Catch ex As System.Exception
                m_Logger.Error(ex)
            End Try

            ' Refresh SCHEDULED_TASKS table incase scheduler ran whilst the project was open.
            Database.SQLCEDatabaseFunctions.LogTable("SCHEDULED_TASKS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the network centre while the open form grids are marked as locked, then refreshes the
    ''' licence count, because the dialog may change licensed scales.
    ''' </summary>
    Private Sub BarButtonItem_Network_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Network.ItemClick
        m_Logger.Debug("Clicked Network Centre")
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Pause a while enabling the cursor to show.
            BarStaticItem_ScaleCount.Visibility = BarItemVisibility.Never
            ' DoEvents lets the wait cursor and the hidden scale count repaint before the modal
            ' dialog opens.
            System.Windows.Forms.Application.DoEvents()

            If CurrentProject IsNot Nothing Then

                ' Indicate MXBusiness is locked.
                SetOpenFormGridstatuses(True)

                Using dialogNetworkCentre As New Database_Editor.DialogNetworkEditor
                    ' Handlers are attached only for the dialog's lifetime. Its GetGlobalMutex
                    ' event goes straight to SetMXBusinessState, so the dialog itself can lock and
                    ' unlock MXBusiness.
                    AddHandler dialogNetworkCentre.DoCommunications, AddressOf DoCommunications
                    AddHandler dialogNetworkCentre.RemoteControl, AddressOf StartRemoteControl
                    AddHandler dialogNetworkCentre.GetGlobalMutex, AddressOf MXSchedulerWSInterface.SetMXBusinessState
                    dialogNetworkCentre.ShowDialog(Me)
                    RemoveHandler dialogNetworkCentre.DoCommunications, AddressOf DoCommunications
                    RemoveHandler dialogNetworkCentre.RemoteControl, AddressOf StartRemoteControl
                    RemoveHandler dialogNetworkCentre.GetGlobalMutex, AddressOf MXSchedulerWSInterface.SetMXBusinessState
                End Using

            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)

        Finally

            ' Indicate CE is unlocked.
            SetOpenFormGridstatuses(False)

            ' Update licence count
            UpdateLicenseCount()

            ' Show the licence count.
            BarStaticItem_ScaleCount.Visibility = BarItemVisibility.Always

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub BarButtonItem_BandManagement_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_BandManagement.ItemClick
        m_Logger.Info("Clicked Band Management")

        Try
            Me.Cursor = Cursors.WaitCursor

            Using dialog As New Database_Editor.DialogBandManagement(Nothing)
                dialog.ShowDialog(Me)
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub BarButtonItem_Exit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Exit.ItemClick
        m_Logger.Info("Clicked Exit")
        Me.Close()
    End Sub

#End Region

#Region "Help Menu"

    ''' <summary>
    ''' Shows the About dialog and, if the licence capacity grew while it was open, refreshes the
    ''' licence display.
    ''' </summary>
    Private Sub BarButtonItem_About_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_About.ItemClick
        m_Logger.Info("Clicked About")

        Dim iCapacity As Integer

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Store capacity
            iCapacity = GlobalLicenseDetails.CapacityCount

            ' Hide the licence count
            BarStaticItem_ScaleCount.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            System.Windows.Forms.Application.DoEvents()

            Using splashDialog As New DialogAbout
                splashDialog.ShowDialog(Me)
            End Using

        Catch ex As Exception
            ' Errors from the About dialog are only logged, not shown.
            m_Logger.Error(ex)
        Finally

            UpdateLicenseCount()

            ' Show the licence count
            BarStaticItem_ScaleCount.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            Try
                ' Not binds tighter than And, so both must hold: comms disabled and capacity
                ' increased. For example, a capacity that goes from 5 to 10 with comms off opens
                ' the network centre automatically through PerformClick.
                If Not MXSettings.Comms_AllowComms And iCapacity < GlobalLicenseDetails.CapacityCount Then
                    m_Logger.DebugFormat("Comms is disabled and the license has just been upgrqaded from {0} to {1}", iCapacity, GlobalLicenseDetails.CapacityCount)
                    BarButtonItem_Network.PerformClick()
                End If
            Catch ex As Exception
                m_Logger.Error(ex)
                Dialog_Exception.ShowDialog(ex, False, False)
            End Try

            SetWindowTitle()

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region

#Region "Window Menu"

    ''' <summary>
    ''' Holds the window state from before full screen so it can be restored. Until full screen is
    ''' first entered it keeps its default, Normal.
    ''' </summary>
    Private m_WindowStateBeforeFullScreen As System.Windows.Forms.FormWindowState

    Private Sub BarButtonItem_FullScreen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_FullScreen.ItemClick
        m_Logger.Info("Clicked Full Screen")
        ' The item's Down state selects the mode, so each click toggles between hiding the menu
        ' bar and border with a maximised window, and restoring them.
        If BarButtonItem_FullScreen.Down Then 'full screen mode

            m_WindowStateBeforeFullScreen = WindowState 'save the window state
            Bar_MainMenu.Visible = False
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            WindowState = System.Windows.Forms.FormWindowState.Maximized
            ABMessageBox.Show("To return to normal mode, press F11", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else 'normal mode
            Bar_MainMenu.Visible = True
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
            WindowState = m_WindowStateBeforeFullScreen 'restore the window state
        End If
    End Sub

#End Region

#Region "Reports Ribbon Bar"

    Private Sub BarButtonItem_ReportCentre_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ReportCentre.ItemClick
        m_Logger.Info("Clicked Report Centre")
        Try
            ' All report commands here act on the first database design. A project with no designs
            ' throws, and the error is shown to the user.
            CurrentProject.DatabaseDesigns(0).ReportDesigner()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    Private Sub BarButtonItem_DiagsLogsViewer_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_DiagsLogsViewer.ItemClick
        m_Logger.Info("Clicked Load Diagnostics Logs")

        Try
            Using DialogDiagnostics As New DialogDiagnosticsLogViewer
                DialogDiagnostics.ShowDialog(Me)
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)

        End Try

    End Sub

    Private Sub BarButtonItem_JobManager_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_JobManager.ItemClick
        m_Logger.Info("Clicked Job Manager")

        Try
            Using DialogJobManagerMenu As New JobManager.User_Interface.DialogJobManager
                DialogJobManagerMenu.ShowDialog(Me)
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)

        End Try

    End Sub

    Private Sub BarButtonItem_UserRoles_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_UserRoles.ItemClick
        m_Logger.Info("Clicked User Role Management")

        Try
            Using DialogUserRoles As New Database_Editor.DialogRoleEditor
                DialogUserRoles.ShowDialog(Me)
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    Private Sub BarButtonItem_LoadAlertDetails_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_LoadAlertDetails.ItemClick
        m_Logger.Info("Clicked Load Alert Details")

        Try
            ' The control is created only to run LoadFromFile and is disposed straight after.
            Using dialog As New MXAlertControl()
                dialog.LoadFromFile()
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    Private Sub BarButtonItem_LoadAssetInformation_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_LoadAssetInformation.ItemClick
        m_Logger.Info("Clicked Asset Information")

        Try
            Me.Cursor = Cursors.WaitCursor

            Using dialog As New Database_Editor.DialogAssetInformation()
                dialog.ShowDialog(Me)
            End Using

        Catch appEx As ApplicationException
            m_Logger.Error(appEx.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the CSV and Excel export items, and e.Item picks the format. The date range
    ''' defaults to the earliest and latest totals dates and can be narrowed by the user before the
    ''' export runs on a pool thread.
    ''' </summary>
    Private Sub BarButtonItem_ExportTotals_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ExportTotalsToCSV.ItemClick, BarButtonItem_ExportTotalsToExcel.ItemClick
        m_Logger.Info("Clicked Export Totals")

        Try
            ' Index 0 is taken as the earliest totals date and index 1 as the latest.
            Dim daStartAndEndDates As List(Of Date) = TotalsDataProcessor.GetMinMaxTotalsDates(CurrentProject.DatabaseDesigns(0).Database)
            Dim daStartDate As Date = daStartAndEndDates(0)
            Dim daEndDate As Date = daStartAndEndDates(1)

            ' Let the user confirm the date range.
            Using dialog As New Database_Editor.DialogDateRangeSelector(daStartDate, daEndDate)
                If dialog.ShowDialog(Me) = DialogResult.OK Then
                    daStartDate = dialog.StartDate()
                    daEndDate = dialog.EndDate()
                Else
                    Exit Sub
                End If
            End Using

            Using Splash As New GalleNix.DialogPleaseWait(0)
                ' The worker receives a single untyped Object, so the order here (start, end,
                ' splash, export type) must match what ExportTotalsEntryPoint reads.
                Dim liParams As New List(Of Object)

                liParams.Add(daStartDate)
                liParams.Add(daEndDate)
                liParams.Add(Splash)

                Splash.Caption = Translate.GetScreenText("Generating export...")

                If e.Item Is BarButtonItem_ExportTotalsToCSV Then
                    liParams.Add(DataProcessorBase.ExportTypeEnum.CSV)
                ElseIf e.Item Is BarButtonItem_ExportTotalsToExcel Then
                    liParams.Add(DataProcessorBase.ExportTypeEnum.Excel)
                End If

                ' Generate the export on a separate thread.
                Threading.ThreadPool.QueueUserWorkItem(AddressOf ExportTotalsEntryPoint, liParams)
                ' The splash blocks the UI until it is closed. It is in the parameter list so the
                ' worker has it to close.
                Splash.ShowDialog(Me)
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Archives totals in a date range after an admin confirmation, with auto-save paused until
    ''' Finally restarts it.
    ''' </summary>
    Private Sub BarButtonItem_ArchiveTotals_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ArchiveTotals.ItemClick
        m_Logger.Info("Clicked archive Totals")

        Try

            Dim strText As String = Translate.GetScreenText("Archived totals will no longer be available for reporting until the archive is restored. Do you want to continue?")

            Me.Cursor = Cursors.WaitCursor
            PauseAutoSaveTimer()

            Using configFrm As New Database_Editor.DialogConfirmAdminAction(Translate.GetScreenText("Confirm"), strText, False, LoggedInUserRights.UserID <> "admin")
                ' Check if the  user is sure.
                If configFrm.ShowDialog(Me) <> DialogResult.OK Then
                    ' Leaving here still runs Finally, so the timer is restarted and the cursor
                    ' reset on cancel too.
                    Exit Sub
                End If
            End Using

            Dim daStartAndEndDates As List(Of Date) = TotalsDataProcessor.GetMinMaxTotalsDates(CurrentProject.DatabaseDesigns(0).Database)
            Dim daStartDate As Date = daStartAndEndDates(0)
            Dim daEndDate As Date = daStartAndEndDates(1)

            ' Let the user confirm the date range.
            Using dialog As New Database_Editor.DialogDateRangeSelector(daStartDate, daEndDate)
                If dialog.ShowDialog(Me) = DialogResult.OK Then
                    daStartDate = dialog.StartDate()
                    daEndDate = dialog.EndDate()
                Else
                    Exit Sub
                End If
            End Using

            Using Splash As New GalleNix.DialogPleaseWait(0)
                Dim liParams As New List(Of Object)

                liParams.Add(daStartDate)
                liParams.Add(daEndDate)
                ' The list order is start, end, a True flag, then the splash. It differs from the
                ' export list and must match ArchiveTotalsEntryPoint.
                liParams.Add(True)
                liParams.Add(Splash)

                Splash.Caption = Translate.GetScreenText("Generating archive...")

                ' Generate the archive on a separate thread.
                Threading.ThreadPool.QueueUserWorkItem(AddressOf ArchiveTotalsEntryPoint, liParams)
                Splash.ShowDialog(Me)
            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            RestartAutoSaveTimer()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub BarButtonItem_RestoreArchive_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_RestoreArchive.ItemClick
        m_Logger.Info("Clicked Restore Totals")

        Try

            Me.Cursor = Cursors.WaitCursor

            ' Let the user select the archive to restore.
            Dim strLoadFilename As String = SelectArchiveFile()

            ' SelectArchiveFile returns Nothing when no archive is chosen, and then nothing is
            ' restored.
            If Not strLoadFilename Is Nothing Then
                Using Splash As New GalleNix.DialogPleaseWait(0)
                    Dim liParams As New List(Of Object)

                    ' The splash comes first and the file name second here, unlike the export and
                    ' archive lists, so RestoreArchiveEntryPoint must read them in this order.
                    liParams.Add(Splash)
                    liParams.Add(strLoadFilename)

                    Splash.Caption = Translate.GetScreenText("Restoring totals...")

                    ' Restore the totals on a separate thread.
                    Threading.ThreadPool.QueueUserWorkItem(AddressOf RestoreArchiveEntryPoint, liParams)
                    Splash.ShowDialog(Me)

                End Using
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub BarButtonItem_PTE_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_PaymentTypeEditor.ItemClick
        m_Logger.Info("Clicked Payment Type Editor")
        Try
            ' Opens the payment type editor of the first database design.
            CurrentProject.DatabaseDesigns(0).EditPayments()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)

        End Try
    End Sub

    Private Sub BarButtonItem_EFT_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_EftEditor.ItemClick
        m_Logger.Info("Clicked EFT Editor")
        Try
            ' Opens the EFT editor of the first database design, and its errors are logged and
            ' shown like the other commands.
            CurrentProject.DatabaseDesigns(0).EditEft()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

#End Region

#End Region

End Class
