' Drives the scale data transfer wizard, from opening to job generation. The constructors record
' the communication type, load scales and project data, and set the business state that FormClosed
' later clears; most automated modes also hide the form and prepare a wait dialog. The Shown
' handler picks the starting page for the communication type, or runs totals reprocessing on the
' thread pool and closes. The page handlers skip pages that do not apply and start
' BackgroundWorker_GenerateJob on the generate page and BackgroundWorker_ProcessJob on the process
' page. The generation worker turns the checked scale nodes into a job stored in
' m_PostedJobDetails.
Imports System.ComponentModel
Imports System.Text
Imports DevExpress.XtraEditors
Imports Database
Imports JobManager
Imports GalleNix
Imports Localisation

Partial Public Class DialogDataTransferWizard
    Inherits XtraForm

#Region " Form Load/Closed "

    ''' <summary> Initialises a new instance of the dialogDataTransferWizard class. </summary>
    Public Sub New(ByVal CommunicationType As CommunicationTypeEnum)
        InitializeComponent()
        ' Interactive constructor: auto-close stays off unless the communication type below
        ' switches it on, and Nothing is passed for the scales where the other constructor passes
        ' a caller-supplied list.
        m_CommunicationType = CommunicationType
        m_AutoCloseOnSuccess = False
        LoadImages()
        GetNetworkScales(Nothing)
        GetProjectData()
        ' Paired with SetMXBusinessState(False, False) in FormClosed, so the state set here lasts
        ' for the life of the form.
        MXSchedulerWSInterface.SetMXBusinessState(True, False)
        GetScreenTexts()
        If m_CommunicationType = CommunicationTypeEnum.ReprocessTotals Then
            ' Opacity 0 hides the form without minimising it; the Shown handler then runs the
            ' totals processing in its own wait dialog and sets DialogResult to OK.
            Opacity = 0
        ElseIf m_CommunicationType = CommunicationTypeEnum.CollectEventLogs Then
            Opacity = 0
            m_AutoCloseOnSuccess = True
            ' The wait dialog is only created here; it is shown modally when the generate page is
            ' reached in SelectedPageChanged. It is not top-most, so other windows can still cover
            ' it.
            m_WaitDialog = New DialogPleaseWait(0)
            m_WaitDialog.Caption = Translate.GetScreenText(CommunicationType.ToString)
            CType(m_WaitDialog, Form).TopMost = False
        End If
    End Sub

    ''' <summary> Initialises a new instance of the dialogDataTransferWizard class. </summary>
    Public Sub New(ByVal CommunicationType As CommunicationTypeEnum, ByRef NetworkScales As List(Of NetworkScale))
        InitializeComponent()
        ' Caller-driven constructor: the form is always hidden, closes itself on success and
        ' reports progress through a wait dialog titled with the translated communication type
        ' name.
        m_CommunicationType = CommunicationType
        m_AutoCloseOnSuccess = True
        m_WaitDialog = New DialogPleaseWait(0)
        m_WaitDialog.Caption = Translate.GetScreenText(CommunicationType.ToString)
        CType(m_WaitDialog, Form).TopMost = False
        LoadImages()
        GetNetworkScales(NetworkScales)
        GetProjectData()
        MXSchedulerWSInterface.SetMXBusinessState(True, False)
        'Hides the form without cancelling it or minimizing it
        Opacity = 0
        GetScreenTexts()
    End Sub


    ''' <summary>
    ''' If remote control sessions cannot be stopped, setting DialogResult to Cancel closes the
    ''' modal form before the Shown handler starts any transfer.
    ''' </summary>
    Private Sub DialogDataTransferWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not StopRemoteControlSessions() Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If
    End Sub

#End Region

#Region " Dialog Closing "

    ''' <summary>
    ''' A user close is refused while either worker is running, because the Cancel button is the
    ''' route that stops the workers in an orderly way.
    ''' </summary>
    Private Sub DialogDataTransferWizard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        'If Busy, ask if user wants to cancel first 
        If BackgroundWorker_GenerateJob.IsBusy Or BackgroundWorker_ProcessJob.IsBusy Then
            ABMessageBox.Show(
                "You cannot close the wizard this way whilst it is busy. Please use the Cancel button instead.",
                "Not Allowed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If

        'First thing to do is refresh the Edit Design Page (if active) to ensure any design changes are highlited
        Try
            ' The design refresh runs even when the close was refused above; any error is logged
            ' and swallowed, so a failing refresh never blocks closing.
            For Each openForm As Form In Application.OpenForms
                If TypeOf openForm Is FormDesignManagement Then
                    CType(openForm, FormDesignManagement).RefreshDesigns()
                End If
            Next
        Catch ex As Exception
            m_Logger.Error("Error when refreshing FormDesignManagement forms", ex)
        End Try

    End Sub

    Private Sub DialogDataTransferWizard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        MXSchedulerWSInterface.SetMXBusinessState(False, False)
    End Sub

#End Region

#Region " Form Shown "

    Private Sub DialogDataTransferWizardNew_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Before any page is chosen, scales listed in m_NetworkScalesNoSerial are reported in one
        ' warning, one line per scale in the form " network - scale(address with port)".
        If m_NetworkScalesNoSerial.Count > 0 Then
            Dim Message As New System.Text.StringBuilder
            Message.AppendLine(
                Translate.GetScreenText(
                    "The following scales are enabled but will not be communicated to as they have not been configured correctly with a Serial Number."))
            Message.AppendLine()
            For Each NetworkScale In m_NetworkScalesNoSerial
                Message.AppendLine(
                    String.Format(" {0} - {1}({2})", NetworkScale.NetworkDescripion, NetworkScale.ScaleDescription,
                                  NetworkScale.ScaleAddressWithPort))
            Next
            Message.AppendLine()
            Message.AppendLine(
                Translate.GetScreenText(
                    "Please go to the Network Centre and perform a scan, if the scale(s) are online they will be corrected."))
            Message.AppendLine()
            Message.AppendLine(
                Translate.GetScreenText("If the problem persists then please contact your support representative."))
            ABMessageBox.Show(Message.ToString, "Invalid Scales", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' BeginUpdate and EndUpdate bracket the page selection so the wizard repaints once after
        ' the start page is set.
        WizardControl_Transfer.BeginUpdate()

        ' Selecting the generate page directly fires SelectedPageChanged with a previous page,
        ' which starts the generation worker at once with no user steps.
        Select Case m_CommunicationType
            Case CommunicationTypeEnum.SendChanges,
                    CommunicationTypeEnum.SetDateAndTime,
                    CommunicationTypeEnum.RebootWarm,
                    CommunicationTypeEnum.RebootCold,
                    CommunicationTypeEnum.DeleteItemFile,
                    CommunicationTypeEnum.DiagnosticsLogs,
                    CommunicationTypeEnum.AssetDetails,
                    CommunicationTypeEnum.DetectScale,
                    CommunicationTypeEnum.CollectEventLogs
                WizardControl_Transfer.SelectedPage = WizardPage8_GenerateJob
            Case CommunicationTypeEnum.CollectTotals
                ' CollectTotals stays on the welcome page with the Next button relabelled; the
                ' page-changing handler then jumps straight to the generate page.
                WizardControl_Transfer.NextText = STR_START_TRANSFER
            Case CommunicationTypeEnum.ReprocessTotals
                Dim ThreadStateObject As ProcessTotalsThreadStateObject
                ' ShowDialog blocks here until the wait dialog closes, so Failures is read only
                ' after that; ProcessTotals receives the dialog through the state object and runs
                ' on a pool thread.
                Using Dialog As New DialogPleaseWait(False)
                    Dialog.Caption = Translate.GetScreenText("Processing Totals...")
                    ThreadStateObject = New ProcessTotalsThreadStateObject(Dialog)
                    System.Threading.ThreadPool.QueueUserWorkItem(AddressOf ProcessTotals, ThreadStateObject)
                    Dialog.ShowDialog(Me)
                End Using
                ' Any failures are listed in the details dialog; otherwise a success message is
                ' shown. In both cases the hidden form then closes with OK.
                If ThreadStateObject.Failures.Count > 0 Then
                    Using TotalsDialog As New DialogFailedTotalsDetails(ThreadStateObject.Failures, False)
                        TotalsDialog.ShowDialog(Me)
                    End Using
                Else
                    ABMessageBox.Show("Failed totals have been imported.", "Import Failed Totals",
                                      MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Case CommunicationTypeEnum.ReceiveAutomatic
                ' The root nodes are passed with True before the generate page is chosen, because
                ' DoWork collects only scales whose network node and scale node are both checked.
                SetNodeCheckedStatus(MxTreeView_NetworkScales.Nodes, True)
                WizardControl_Transfer.SelectedPage = WizardPage8_GenerateJob

            Case Else

                ' Every other type, such as Send or Receive, starts on the welcome page and lets
                ' the user step through.
                WizardControl_Transfer.SelectedPage = WelcomeWizardPage_Transfer
        End Select
        WizardControl_Transfer.EndUpdate()

        ' The monitor timer starts only under a business licence and only for a visible form; a
        ' hidden form (Opacity 0) never starts it.
        If GlobalLicenseDetails.IsMXBusinessLicense AndAlso Opacity <> 0 Then
            Timer_Monitor.Start()
        End If


    End Sub

#End Region

#Region " Cancel Button "

    ''' <summary>
    ''' Cancel button pressed, show warning if cancelling job generation
    ''' </summary>
    Private Sub WizardControl_Transfer_CancelClick(sender As Object, e As CancelEventArgs) Handles WizardControl_Transfer.CancelClick

        'If busy with job generation then show warning, otherwise let cancel happen
        If WizardControl_Transfer.SelectedPage Is WizardPage8_GenerateJob Then
            ' The default answer is No. Whatever the answer, e.Cancel is set, so the wizard never
            ' runs its own cancel on this page.
            Dim Result = ABMessageBox.Show("Are you sure you want to cancel job generation?", "Cancel", MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            e.Cancel = True
            If Result = System.Windows.Forms.DialogResult.Yes Then
                ' While generation is still running, cancellation is requested and a modal
                ' "Cancelling..." dialog blocks the UI. The dialog is kept in a field, so other
                ' members of the class can reach it.
                If BackgroundWorker_GenerateJob.IsBusy Then
                    Try
                        Me.Cursor = Cursors.WaitCursor
                        m_WaitDialogCancel = New DialogPleaseWait(0)
                        m_WaitDialogCancel.Caption = Translate.GetScreenText("Cancelling...")
                        CType(m_WaitDialogCancel, Form).TopMost = False
                        BackgroundWorker_GenerateJob.CancelAsync()
                        m_WaitDialogCancel.ShowDialog(Me)
                    Catch ex As Exception
                        m_Logger.Error(ex)
                        Dialog_Exception.ShowDialog(Me, ex, False)
                    Finally
                        Me.Cursor = Cursors.Default
                    End Try
                Else
                    ' Generation has already finished, so it cannot be undone. If the download
                    ' worker is running, the user is offered a cancel of the download instead;
                    ' otherwise they are only told.
                    Dim Message As New StringBuilder
                    Message.AppendLine(
                        Translate.GetScreenText(
                            "The job has already been generated, it is now too late to cancel the generation."))
                    If BackgroundWorker_ProcessJob.IsBusy Then
                        Message.AppendLine("")
                        Message.AppendLine(Translate.GetScreenText("Do you want to cancel the download?"))
                        If ABMessageBox.Show(Message.ToString, "Not Cancelled", MessageBoxButtons.YesNo,
                                             MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                            CancelJobProcessing()
                        End If
                    Else
                        ABMessageBox.Show(Message.ToString, "Not Cancelled", MessageBoxButtons.OK,
                                          MessageBoxIcon.Information)
                    End If

                End If
            End If
        ElseIf WizardControl_Transfer.SelectedPage Is WizardPage9_ProcessJob Then


            ' On the process page the same confirm-and-suppress pattern applies; a Yes stops the
            ' running job through CancelJobProcessing.
            Dim Result = ABMessageBox.Show("Are you sure you want to cancel the job?", "Cancel",
                                           MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            e.Cancel = True
            If Result = System.Windows.Forms.DialogResult.Yes Then
                CancelJobProcessing()
            End If
        End If
    End Sub

#End Region

#Region " Page Changing Events "


    Private Sub WizardControl_Transfer_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles WizardControl_Transfer.SelectedPageChanging
        ' The Next button reads as the start-transfer text when leaving the welcome page without
        ' advanced selection or when moving to the review page. In every other case it reads as
        ' Next. This check runs for both directions.
        If e.PrevPage Is WelcomeWizardPage_Transfer And CheckEdit_AdvancedSelect.Checked = False Then
            WizardControl_Transfer.NextText = STR_START_TRANSFER
        ElseIf e.Page Is WizardPage7_Review Then
            WizardControl_Transfer.NextText = STR_START_TRANSFER
        Else
            WizardControl_Transfer.NextText = STR_NEXT
        End If

        ' The forward rules are applied in sequence, so one move can skip several pages. For
        ' example, with advanced selection on and only Configuration checked, a move to the
        ' database page becomes media, then configuration, and stops there.
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' SendChanges and CollectTotals skip every selection page and go straight from the
            ' welcome page to generation.
            If e.PrevPage Is WelcomeWizardPage_Transfer And m_CommunicationType = CommunicationTypeEnum.SendChanges Then
                e.Page = WizardPage8_GenerateJob
            End If
            If e.PrevPage Is WelcomeWizardPage_Transfer And m_CommunicationType = CommunicationTypeEnum.CollectTotals Then
                e.Page = WizardPage8_GenerateJob
            End If
            ' Without advanced selection, the data type pages are bypassed and generation follows
            ' the select page.
            If e.PrevPage Is WizardPage1_SelectData And CheckEdit_AdvancedSelect.Checked = False Then
                e.Page = WizardPage8_GenerateJob
            End If
            ' The data type rows are looked up by their name keys; a page is skipped whenever its
            ' row is not fully Checked, so an indeterminate row also counts as unchecked.
            If e.Page Is WizardPage2_Database And Not CheckedListBoxControl_DataTypes.Items(STR_DATA_TYPE_DATABASE).CheckState = CheckState.Checked Then
                e.Page = WizardPage3_Media
            End If
            If e.Page Is WizardPage3_Media And Not CheckedListBoxControl_DataTypes.Items(STR_DATA_TYPE_MEDIA).CheckState = CheckState.Checked Then
                e.Page = WizardPage4_Configuration
            End If
            If e.Page Is WizardPage4_Configuration And Not CheckedListBoxControl_DataTypes.Items(STR_DATA_TYPE_CONFIGURATION).CheckState = CheckState.Checked Then
                e.Page = WizardPage7_Review
            End If
            ' Keyboard and label pages are never shown when moving forward; they always redirect
            ' to the review page.
            If e.Page Is WizardPage5_Keyboard Then
                e.Page = WizardPage7_Review
            End If
            If e.Page Is WizardPage6_Label Then
                e.Page = WizardPage7_Review
            End If
            If e.Page Is WizardPage5_Keyboard And m_CommunicationType = CommunicationTypeEnum.Receive Then
                e.Page = WizardPage7_Review
            End If
            If e.Page Is WizardPage6_Label And m_CommunicationType = CommunicationTypeEnum.Receive Then
                e.Page = WizardPage7_Review
            End If
            ' The review tree is rebuilt each time the review page is reached forwards, so it
            ' reflects the current selections.
            If e.Page Is WizardPage7_Review Then
                PopulateReviewTreeList()
            End If
        Else
            ' Without advanced selection, going back from review returns straight to the select
            ' page, matching the forward bypass.
            If e.PrevPage Is WizardPage7_Review And CheckEdit_AdvancedSelect.Checked = False Then
                e.Page = WizardPage1_SelectData
            End If
            If e.PrevPage Is WizardPage7_Review And e.Page Is WizardPage5_Keyboard And m_CommunicationType = CommunicationTypeEnum.Receive And CheckEdit_AdvancedSelect.Checked Then
                e.Page = WizardPage4_Configuration
            End If
            If e.PrevPage Is WizardPage7_Review And e.Page Is WizardPage6_Label And m_CommunicationType = CommunicationTypeEnum.Receive And CheckEdit_AdvancedSelect.Checked Then
                e.Page = WizardPage4_Configuration
            End If
            ' Moving backwards, the keyboard and label pages fall back to configuration, and then
            ' the unchecked data type pages cascade down. For example, with only Database checked,
            ' label becomes configuration, then media, then database.
            If e.Page Is WizardPage6_Label Then
                e.Page = WizardPage4_Configuration
            End If
            If e.Page Is WizardPage5_Keyboard Then
                e.Page = WizardPage4_Configuration
            End If
            If e.Page Is WizardPage4_Configuration And Not CheckedListBoxControl_DataTypes.Items(STR_DATA_TYPE_CONFIGURATION).CheckState = CheckState.Checked Then
                e.Page = WizardPage3_Media
            End If
            If e.Page Is WizardPage3_Media And Not CheckedListBoxControl_DataTypes.Items(STR_DATA_TYPE_MEDIA).CheckState = CheckState.Checked Then
                e.Page = WizardPage2_Database
            End If
            If e.Page Is WizardPage2_Database And Not CheckedListBoxControl_DataTypes.Items(STR_DATA_TYPE_DATABASE).CheckState = CheckState.Checked Then
                e.Page = WizardPage1_SelectData
            End If
            If e.Page Is WizardPage5_Keyboard And m_CommunicationType = CommunicationTypeEnum.Receive Then
                e.Page = WizardPage7_Review
            End If
            If e.Page Is WizardPage6_Label And m_CommunicationType = CommunicationTypeEnum.Receive Then
                e.Page = WizardPage7_Review
            End If
        End If
    End Sub

    Private Sub WizardControl_Transfer_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles WizardControl_Transfer.SelectedPageChanged

        ' The PrevPage check skips the case where the generate page is selected with no previous
        ' page, so the worker starts only on a real page change.
        If e.Page Is WizardPage8_GenerateJob And Not e.PrevPage Is Nothing Then

            ' Back and Next are locked during generation, and only Cancel remains, which the
            ' CancelClick handler intercepts.
            e.Page.AllowBack = False
            e.Page.AllowNext = False
            e.Page.AllowCancel = True

            'Start the generation of communications jobs
            BackgroundWorker_GenerateJob.RunWorkerAsync()

            'Show the wait dialog (if any)
            If m_WaitDialog IsNot Nothing Then
                Try
                    ' The wait dialog is owned by the current modal dialog when one can be found;
                    ' if that call throws, the form itself becomes the owner. ShowDialog blocks
                    ' this handler while the worker runs on its own thread.
                    m_WaitDialog.ShowDialog(GetCurrentModalDialog)
                Catch ex As Exception
                    m_WaitDialog.ShowDialog(Me)
                End Try


            End If

        ElseIf e.Page Is WizardPage9_ProcessJob Then


            e.Page.AllowBack = False
            e.Page.AllowNext = False
            ' Totals collection cannot be cancelled once processing starts; other types keep
            ' whatever AllowCancel the page already has.
            If m_CommunicationType = CommunicationTypeEnum.CollectTotals Then
                e.Page.AllowCancel = False
            End If
            'Start timeout timer for communication
            Timer_CommsTimeCalculation.Start()
            'Start the download at end of processing
            BackgroundWorker_ProcessJob.RunWorkerAsync()

        ElseIf e.Page Is CompletionWizardPage_Transfer Then

            ' Navigation is locked while the post-communication work runs, and Cancel is allowed
            ' only after it returns.
            e.Page.AllowBack = False
            e.Page.AllowNext = False

            DoPostCommunicationsWork()

            e.Page.AllowCancel = True
        End If
    End Sub

#End Region

#Region " Job Generation Task "

    ''' <summary>
    ''' Runs on the worker thread. Results go to fields rather than e.Result, and an exception
    ''' thrown here reaches the worker's completion event as its error instead of crashing the form.
    ''' </summary>
    Private Sub BackgroundWorker_GenerateJob_DoWork(sender As Object, e As DoWorkEventArgs) _
        Handles BackgroundWorker_GenerateJob.DoWork

        Dim Worker As BackgroundWorker = CType(sender, BackgroundWorker)

        Dim NetworkScales As New List(Of NetworkScale)
        Dim ProgressInformation As New BindingList(Of JobBuilderProgressNotification)
        ' List change events are raised so the grid bound to this list below learns when rows
        ' change.
        ProgressInformation.RaiseListChangedEvents = True


        'Get the network scales selected. DO NOT TAKE THE DATA FROM THE TREE TABLE as the threads are interfering. Note that Linq is not an option here because of the multiple levels.
        For Each ParentNode As TreeNode In MxTreeView_NetworkScales.Nodes
            For Each NetworkNode As TreeNode In ParentNode.Nodes
                If NetworkNode.Checked Then
                    For Each ScaleNode As TreeNode In NetworkNode.Nodes
                        If ScaleNode.Checked Then
                            Dim NetworkScale As NetworkScale = CType(ScaleNode.Tag, NetworkScale)
                            NetworkScales.Add(NetworkScale)
                            ProgressInformation.Add(
                                New JobBuilderProgressNotification(NetworkScale.NetworkID,
                                                                   NetworkScale.NetworkDescripion,
                                                                   NetworkScale.ScaleAddressWithPort,
                                                                   JobBuilderProgressNotification.JobGenerationStateEnum.
                                                                       Pending))
                        End If
                    Next
                End If
            Next
        Next

        ' The progress bar maximum equals the number of selected scales; three checked scales give
        ' a maximum of 3.
        SetProgressBarMaximum(ProgressBarControl_PostingProgress, ProgressInformation.Count)

        SetSetGridDataSource(GridControl_JobPosting, ProgressInformation)


        Select Case m_CommunicationType
            Case CommunicationTypeEnum.CollectEventLogs

                ' Every branch builds against the first database design and passes the worker and
                ' event arguments, so BuildJob can see cancellation requests. The wizard type is
                ' mapped to the JobBuilder type; for example, DiagnosticsLogs becomes
                ' GetSystemLogs.
                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.CollectEventLogs, NetworkScales, Worker, e)
            Case CommunicationTypeEnum.CollectTotals

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.CollectTotals, NetworkScales, Worker, e)

            Case CommunicationTypeEnum.Receive, CommunicationTypeEnum.ReceiveAutomatic

                ' Receive and ReceiveAutomatic read from the first selected scale only; this field
                ' is Nothing when no scale was checked.
                m_NetworkScaleToReadFrom = NetworkScales.FirstOrDefault

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.Receive, NetworkScales, Worker, e)

            Case CommunicationTypeEnum.Send
                'Add the device reboot

                Dim ListOfSelectedTables As List(Of String) = GetListOfSelectedTableNames()

                ' For Send and SendChanges the reboot command is added to the table list before
                ' the job is built, so the reboot becomes part of the same job.
                AddRebootCommand(ListOfSelectedTables, m_CommunicationType, NetworkScales)

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, ListOfSelectedTables,
                                                         JobBuilder.CommunicationsTypeEnum.Send, NetworkScales, Worker, e)


            Case CommunicationTypeEnum.SendChanges

                Dim ListOfSelectedTables As List(Of String) = GetListOfSelectedTableNames()

                AddRebootCommand(ListOfSelectedTables, m_CommunicationType, NetworkScales)

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, ListOfSelectedTables,
                                                         JobBuilder.CommunicationsTypeEnum.SendChanges, NetworkScales, Worker, e)

            Case CommunicationTypeEnum.SetDateAndTime

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.SetDateAndTime, NetworkScales, Worker, e)

            Case CommunicationTypeEnum.RebootCold

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.RebootCold, NetworkScales, Worker, e)


            Case CommunicationTypeEnum.RebootWarm

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.RebootWarm, NetworkScales, Worker, e)
            Case CommunicationTypeEnum.DeleteItemFile

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.DeleteItemFile, NetworkScales, Worker, e)
            Case CommunicationTypeEnum.DiagnosticsLogs

                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.GetSystemLogs, NetworkScales, Worker, e)
            Case CommunicationTypeEnum.AssetDetails
                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.GetAssetDetails, NetworkScales, Worker, e)
            Case CommunicationTypeEnum.DetectScale
                m_PostedJobDetails = JobBuilder.BuildJob(CurrentProject.DatabaseDesigns(0).Database, GetListOfSelectedTableNames(),
                                                         JobBuilder.CommunicationsTypeEnum.DetectScale, NetworkScales, Worker, e)
            Case Else

                ' CStr on the enum gives its numeric value, so the message shows the number of the
                ' unhandled type rather than its name.
                Throw New NotImplementedException("Unknown communication type " & CStr(m_CommunicationType))
        End Select


    End Sub

#End Region

End Class
