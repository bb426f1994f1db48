' Runs the data transfer wizard's background work and reacts to its controls. A generation worker
' reports progress for each network into the posting grid and bar, then moves the wizard to the
' processing page or to the completion page. A processing worker runs the posted job; in receive
' modes it loads the read data into the project database. Its completion handler sets the final
' message and state. Control handlers allow Next only when a selection exists and keep tree checks
' consistent. Timers estimate when communications will end and auto-close the dialog when a
' scheduled send or collect task is waiting.
Imports System.ComponentModel
Imports log4net
Imports JobManager.Exceptions
Imports JobManager.JobBuilder
Imports JobManager.JobProcessor
Imports Driver_Adapter.Driver
Imports JobManager
Imports GalleNix
Imports Localisation
Imports Database

Partial Public Class DialogDataTransferWizard
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Finds the first grid row whose NetworkID matches the notification and copies its generation
    ''' state. It then focuses and scrolls to that row, and advances the posting bar. Any failure
    ''' here is logged and ignored.
    ''' </summary>
    Private Sub BackgroundWorker_GenerateJob_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles _
        BackgroundWorker_GenerateJob.ProgressChanged
        Try
            ' DirectCast throws if UserState is not a JobBuilderProgressNotification; the Catch
            ' below absorbs that.
            Dim state As JobBuilderProgressNotification = DirectCast(e.UserState, JobBuilderProgressNotification)
            Dim dataSource As BindingList(Of JobBuilderProgressNotification) =
                    DirectCast(GridControl_JobPosting.DataSource, BindingList(Of JobBuilderProgressNotification))
            ' FirstOrDefault gives Nothing when no row has this network, so only the bar advances
            ' in that case.
            Dim previouslyUnprocessed =
                    (From a In dataSource Let matched = (a.NetworkID = state.NetworkID) Where matched Select a).FirstOrDefault
            If previouslyUnprocessed IsNot Nothing Then
                'Update earlier items
                previouslyUnprocessed.JobGenerationState = state.JobGenerationState
                ' Refreshing forces the grid to repaint the new state, even if the item raises no
                ' change notification of its own.
                GridView_JobPosting.RefreshData()

                Dim sourceIndex As Integer = dataSource.IndexOf(previouslyUnprocessed)
                ' A data-source index and a grid row handle differ once the view is sorted or
                ' grouped, so the index is converted before focusing.
                Dim gridRowIndex As Integer = GridView_JobPosting.GetRowHandle(sourceIndex)
                GridView_JobPosting.FocusedRowHandle = gridRowIndex
                GridView_JobPosting.MakeRowVisible(gridRowIndex)
            End If

            ' ProgressPercentage is used as an amount to add, not a percentage. For example, a
            ' report of 1 moves the bar from 3 to 4 out of its Maximum.
            ProgressBarControl_PostingProgress.Increment(e.ProgressPercentage)
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Error is tested before Cancelled, and both before Result, because reading
    ''' RunWorkerCompletedEventArgs.Result throws when the worker failed or was cancelled.
    ''' </summary>
    Private Sub BackgroundWorker_GenerateJob_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) _
        Handles BackgroundWorker_GenerateJob.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            m_Logger.[Error]("An error occurred generating batches")
            m_Logger.[Error](e.Error)
            Dialog_Exception.ShowDialog(e.Error, False, False)

            SetControlText(LabelControl_WizardCompletionState, Translate.GetScreenText("Batch generation errored"))
            m_ProcessingState = ProcessingStateEnum.BatchGenerationFailed
            ' The view-detail item is hidden in the failed, cancelled and no-instructions
            ' outcomes; only the success path leaves it in place.
            LayoutControlItem_ViewDetail.HideToCustomization()
            SetNextPage(CompletionWizardPage_Transfer)
        ElseIf e.Cancelled Then
            m_Logger.Debug("The user cancelled batch generation")
            SetControlText(LabelControl_WizardCompletionState, Translate.GetScreenText("Batch generation cancelled"))
            LayoutControlItem_ViewDetail.HideToCustomization()
            m_ProcessingState = ProcessingStateEnum.BatchGenerationCancelled
            SetNextPage(CompletionWizardPage_Transfer)
        ElseIf e.Result IsNot Nothing Then
            ' e.Result is an Object, so this comparison with the enum is resolved at run time.
            If e.Result = JobGenerationEnum.NotGeneratedAsNoInstructions Then
                LayoutControlItem_ViewDetail.HideToCustomization()
                m_ProcessingState = ProcessingStateEnum.BatchGenerationCompletedNoInstructions
                SetControlText(LabelControl_WizardCompletionState, Translate.GetScreenText("There is no data to send"))
                SetNextPage(CompletionWizardPage_Transfer)
            Else
                m_Logger.Debug("Batch generation succeeded")
                m_ProcessingState = ProcessingStateEnum.BatchGenerationCompleted
                ' Only this path reaches the processing page; every other outcome goes straight to
                ' the completion page.
                SetNextPage(WizardPage9_ProcessJob)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Can be called from any thread. Off the UI thread it re-calls itself through Invoke, which
    ''' blocks until done, and that second call takes the Else branch on the UI thread. Errors are
    ''' logged and not rethrown.
    ''' </summary>
    Public Sub SetControlText(ByVal labelControl As DevExpress.XtraEditors.LabelControl, ByVal text As String)
        Try
            If Me.InvokeRequired Then
                Dim d As New SetControlText_CallBack(AddressOf SetControlText)
                Me.Invoke(d, New Object() {labelControl, text})
            Else
                labelControl.Text = text
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same self-invoking pattern as SetControlText, so the worker completion handlers and
    ''' any background code can change the wizard page.
    ''' </summary>
    Public Sub SetNextPage(ByVal nextPage As DevExpress.XtraWizard.BaseWizardPage)
        Try
            If Me.InvokeRequired Then
                Dim d As New SetNextPage_CallBack(AddressOf SetNextPage)
                Me.Invoke(d, New Object() {nextPage})
            Else
                WizardControl_Transfer.SelectedPage = nextPage
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. Receive modes build a DatabaseLoader and pass its
    ''' ResponseRecordReadComplete to ProcessJob as a delegate. Send modes call ProcessJob without a
    ''' loader. Exceptions end up in RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker_ProcessJob_DoWork(sender As Object, e As DoWorkEventArgs) Handles _
        BackgroundWorker_ProcessJob.DoWork
        Dim worker = DirectCast(sender, BackgroundWorker)
        ' This start time is the baseline over which Timer_CommsTimeCalculation_Tick averages
        ' elapsed time per item.
        m_CommsStartTime = Now
        ' BeginInvoke queues the timer Start on the UI thread without making the worker wait for
        ' it.
        Me.BeginInvoke(New MethodInvoker(AddressOf Timer_CommsTimeCalculation.Start))
        If m_CommunicationType = CommunicationTypeEnum.Receive Or
           m_CommunicationType = CommunicationTypeEnum.ReceiveAutomatic Then
            Try
                ' The loader is tied to the job's first batch id, the current project and the
                ' scale chosen for reading.
                Dim dl As New DatabaseLoader(GetFirstBatchId(m_PostedJobDetails.ID), CurrentProject, m_NetworkScaleToReadFrom)

                ProcessJob(m_PostedJobDetails.ID, worker, e, dl,
                           AddressOf dl.ResponseRecordReadComplete)
            Finally
                ' Runs even when ProcessJob throws, so whatever the loader wrote before a failure
                ' is saved to the first database design.
                CurrentProject.DatabaseDesigns(0).Database.Save(False)
            End Try

        Else
            ProcessJob(m_PostedJobDetails.ID, worker, e)
        End If
    End Sub

    ''' <summary>
    ''' Maximum is reset on every report so a changing total is reflected. The reported Progress is
    ''' then added to the bar's current value. UserState is assigned to ProgressEventArgs by a
    ''' run-time conversion.
    ''' </summary>
    Private Sub BackgroundWorker_ProcessJob_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles _
        BackgroundWorker_ProcessJob.ProgressChanged
        Try
            Dim args As ProgressEventArgs = e.UserState
            ProgressBarControl_ProcessingProgress.Properties.Maximum = args.MaxValue
            ProgressBarControl_ProcessingProgress.Increment(args.Progress)
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stops the estimate timer first, so the end-time caption freezes when work ends. The error
    ''' and cancel branches both leave with Exit Sub, so the code after the If runs only for a
    ''' successful run.
    ''' </summary>
    Private Sub BackgroundWorker_ProcessJob_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) _
        Handles BackgroundWorker_ProcessJob.RunWorkerCompleted
        Timer_CommsTimeCalculation.Stop()
        'Terminate sub-routine if Error or Cancelled.
        If e.Error IsNot Nothing Then
            m_Logger.[Error]("An error occurred processing batches")
            m_Logger.[Error](e.Error)
            Dialog_Exception.ShowDialog(e.Error, False, False)
            SetControlText(LabelControl_WizardCompletionState, Translate.GetScreenText("Batch processing errored"))
            m_ProcessingState = ProcessingStateEnum.JobProcessingFailed
            SetNextPage(CompletionWizardPage_Transfer)
            Exit Sub
        ElseIf e.Cancelled Then
            m_Logger.Debug("The user cancelled batch processing")

            ' The Finally block runs on every Exit Sub below. So the cancelled message, the
            ' completion page and the cancelled state are set whether the user answers Yes or No,
            ' and also when deletion fails. Exceptions other than JobIsProcessingException are not
            ' caught here; they propagate after Finally.
            Try

                Dim result As DialogResult =
                        ABMessageBox.Show(
                            "The job has been cancelled, would you like to delete it from the database? Choosing No will leave the job in the database and allow you to view it later.",
                            "Delete Job", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If result = DialogResult.Yes Then
                    ' DeleteJob raises JobIsProcessingException when the job is still flagged as
                    ' processing; the Catch turns that into a message box.
                    DeleteJob(m_PostedJobDetails.ID)
                    LayoutControlItem_ViewDetail.HideToCustomization()
                End If

                Exit Sub
            Catch pbex As JobIsProcessingException
                m_Logger.Error(pbex)
                ABMessageBox.Show("Failed to delete the job as it is still marked as processing!", "Error",
                                  MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Finally
                SetControlText(LabelControl_WizardCompletionState, Translate.GetScreenText("Batch processing cancelled"))
                SetNextPage(CompletionWizardPage_Transfer)
                m_ProcessingState = ProcessingStateEnum.JobProcessingCancelled
            End Try
        End If
        m_Logger.Debug("Batch processing succeeded")
        ' e.Result is safe to read here because errors and cancellation have already exited.
        m_JobState = CType(e.Result, JobProcessor.JobStateEnum)
        m_Logger.Debug("Job State is - " & m_JobState.ToString)
        Select Case m_JobState
            Case JobProcessor.JobStateEnum.ProcessedOk
                m_Logger.Debug("Accepting changes to IMDb")
                ' AcceptChanges is called only for the two send modes, and only when
                ' NetworkCount(True) equals NetworkCount(False). Any other combination skips it.
                If (m_CommunicationType = CommunicationTypeEnum.Send Or
                   m_CommunicationType = CommunicationTypeEnum.SendChanges) AndAlso
                   (NetworkCount(True) = NetworkCount(False)) Then
                    Try
                        ' A failure here is logged and shown, but the label below still reports
                        ' success.
                        CurrentProject.DatabaseDesigns(0).Database.AcceptChanges(False)
                    Catch ex As Exception
                        m_Logger.Error(ex)
                        Dialog_Exception.ShowDialog(ex, False, False)
                    End Try
                End If
                SetControlText(LabelControl_WizardCompletionState, Translate.GetScreenText("Communications Successful"))
            Case JobProcessor.JobStateEnum.ProcessedError
                SetControlText(LabelControl_WizardCompletionState, Translate.GetScreenText("Communications Errors!"))
            Case JobProcessor.JobStateEnum.Processing
                SetControlText(LabelControl_WizardCompletionState,
                               Translate.GetScreenText("Communications is in progress"))
            Case JobProcessor.JobStateEnum.InvalidLicense
                SetControlText(LabelControl_WizardCompletionState,
                               Translate.GetScreenText("Communications did not start!"))
            Case Else
                SetControlText(LabelControl_WizardCompletionState, Translate.GetScreenText("Unknown job status!"))
        End Select

        ' The state becomes JobProcessingCompleted for every job state, including ProcessedError
        ' and InvalidLicense. Only the label and m_JobState tell those outcomes apart.
        m_ProcessingState = ProcessingStateEnum.JobProcessingCompleted
        SetNextPage(CompletionWizardPage_Transfer)
    End Sub


    ''' <summary>
    ''' Handles item checks for two lists. In the data types list, index 0 is the catch-all item:
    ''' its new state is pushed onto every other item, and those items are disabled while it is
    ''' checked. Setting each item's CheckState fires this handler again with a non-zero index, so
    ''' those nested calls only recompute the button states at the end.
    ''' </summary>
    Private Sub CheckedListBoxControl_DataTypes_ItemCheck(sender As Object, e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) _
        Handles CheckedListBoxControl_DataTypes.ItemCheck, CheckedListBoxControl_OptionalData.ItemCheck
        Dim lb As DevExpress.XtraEditors.CheckedListBoxControl = DirectCast(sender, DevExpress.XtraEditors.CheckedListBoxControl)
        If lb Is CheckedListBoxControl_DataTypes Then
            Dim item As DevExpress.XtraEditors.Controls.CheckedListBoxItem
            If e.Index = 0 Then
                For Each item In CheckedListBoxControl_DataTypes.Items
                    ' Items are matched by value, so the catch-all item itself is never rewritten
                    ' inside the loop.
                    If Not item.Value = STR_DATA_TYPE_EVERYTHING Then
                        If e.State = CheckState.Checked Then
                            'calls the function automatically.. to check all
                            item.Enabled = False
                        Else
                            item.Enabled = True
                        End If
                        item.CheckState = e.State
                    End If
                Next item
            End If
        ElseIf lb Is CheckedListBoxControl_OptionalData Then
            Dim currentItem As DevExpress.XtraEditors.Controls.CheckedListBoxItem = CheckedListBoxControl_OptionalData.Items(e.Index)

            ' The warning appears only in Receive mode, and only when the PLUDATES item ends up
            ' checked.
            If m_CommunicationType = CommunicationTypeEnum.Receive AndAlso
               CBool(currentItem.Value = "PLUDATES" And
                     currentItem.CheckState = CheckState.Checked) Then
                ABMessageBox.Show("Please make sure that you have rebooted the scale before reading Best Sellers",
                                  "Best Sellers", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' Only the data types list decides the advanced option. Forcing it unchecked also raises
        ' CheckedChanged, which resets the Next caption to the start-transfer text.
        If CheckedListBoxControl_DataTypes.CheckedItems.Count = 0 Then
            'Nothing checked so don't display advanced options..
            CheckEdit_AdvancedSelect.Checked = False
            CheckEdit_AdvancedSelect.Enabled = False
        Else
            'Something has been checked so display advanced options option..
            CheckEdit_AdvancedSelect.Enabled = True
        End If

        ' Next is allowed when either list has at least one checked item.
        If CheckedListBoxControl_DataTypes.CheckedItems.Count > 0 Or CheckedListBoxControl_OptionalData.CheckedItems.Count > 0 Then
            'If at least ONE Datatype has been selected then allow Next otherwise button is set Disabled...
            WizardPage1_SelectData.AllowNext = True
        Else
            WizardPage1_SelectData.AllowNext = False
        End If
    End Sub

    ''' <summary>
    ''' The handler detaches itself while it runs, so the Checked changes it makes do not re-enter
    ''' it; Finally re-attaches it even after an error. Receive mode allows one network type,
    ''' network and scale path at a time, always taking the first child below the clicked node. For
    ''' example, checking a scale clears the tree and then checks that scale, its network and its
    ''' network type. Other modes cascade the check down to the children and up through the parents.
    ''' </summary>
    Private Sub MxTreeView_NetworkScales_AfterCheck(sender As Object, e As TreeViewEventArgs) _
        Handles MxTreeView_NetworkScales.AfterCheck
        Try
            RemoveHandler MxTreeView_NetworkScales.AfterCheck, AddressOf MxTreeView_NetworkScales_AfterCheck
            If m_CommunicationType = CommunicationTypeEnum.Receive Then
                If e.Node.Checked = True Then
                    'clear everything if something has been checked.
                    SetNodeCheckedStatus(MxTreeView_NetworkScales.Nodes, False)

                    ' Level is the node's zero-based depth, compared with the NodeLevels values.
                    ' Nodes(0) throws when a network type has no networks or a network has no
                    ' scales; that error is logged and shown by the Catch.
                    Select Case e.Node.Level
                        Case CInt(NodeLevels.NetworkType)
                            e.Node.Checked = True
                            e.Node.Nodes(0).Checked = True 'A54 Network
                            e.Node.Nodes(0).Nodes(0).Checked = True 'Scale
                        Case CInt(NodeLevels.Network)
                            e.Node.Checked = True
                            e.Node.Parent.Checked = True
                            e.Node.Nodes(0).Checked = True
                        Case CInt(NodeLevels.Scale)
                            'enable the parent of the node checked..
                            e.Node.Checked = True
                            e.Node.Parent.Checked = True
                            e.Node.Parent.Parent.Checked = True
                    End Select
                Else
                    ' In Receive mode, unchecking any node clears the whole tree.
                    SetNodeCheckedStatus(MxTreeView_NetworkScales.Nodes, False)
                End If
            Else
                ' For all other types, allow user to select just network or the network and the scales they want to send data too.
                ' check or uncheck base of the node dependant on whether parent is selected.
                ' Set all checks as appropriate to network or scale level.
                SetNodeCheckedStatus(e.Node.Nodes, e.Node.Checked)
                ' Check and uncheck parents as appropriate.
                ModifyCheckStateOfRelatedNodes(e.Node)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            'set all nodes to be expanded by default
            e.Node.Expand()
            ' Evaluated in Finally, so Next follows NetworkCount(True) even when the check
            ' handling failed.
            If NetworkCount(True) = 0 Then
                WizardControl_Transfer.SelectedPage.AllowNext = False
            Else
                WizardControl_Transfer.SelectedPage.AllowNext = True
            End If
            AddHandler MxTreeView_NetworkScales.AfterCheck, AddressOf MxTreeView_NetworkScales_AfterCheck
        End Try
    End Sub

    ''' <summary>
    ''' Checks the parent when at least one of its children is checked and unchecks it otherwise,
    ''' then repeats for each ancestor up to the root. For example, unchecking the last checked
    ''' scale of a network unchecks the network, and its network type too when no other network
    ''' under it is checked. Because the caller has detached AfterCheck, these changes do not fire
    ''' it again.
    ''' </summary>
    Private Sub ModifyCheckStateOfRelatedNodes(ByVal BaseNode As TreeNode)
        If BaseNode.Parent IsNot Nothing Then
            Dim tmpNode As TreeNode
            Dim boolCheck As Boolean = False
            For Each tmpNode In BaseNode.Parent.Nodes
                If tmpNode.Checked Then
                    boolCheck = True
                    Exit For
                End If
            Next
            BaseNode.Parent.Checked = boolCheck
            ModifyCheckStateOfRelatedNodes(BaseNode.Parent)
        End If
    End Sub

    Private Sub CheckEdit_AdvancedSelect_CheckedChanged(sender As Object, e As EventArgs) Handles _
        CheckEdit_AdvancedSelect.CheckedChanged
        ' With advanced selection off, the Next button is captioned as starting the transfer; with
        ' it on, it shows the ordinary Next text.
        If CheckEdit_AdvancedSelect.CheckState = CheckState.Unchecked Then
            WizardControl_Transfer.NextText = Translate.GetScreenText(STR_START_TRANSFER)
        Else
            WizardControl_Transfer.NextText = Translate.GetScreenText(STR_NEXT)
        End If

    End Sub

    Private Sub ProgressBarControl_PostingProgress_CustomDisplayText(sender As Object,
                                                                     e As DevExpress.XtraEditors.Controls.CustomDisplayTextEventArgs) _
        Handles ProgressBarControl_PostingProgress.CustomDisplayText
        ' The caption is also copied to the wait dialog when one exists.
        e.DisplayText = String.Format(STR_POSTING_PROGRESS_CAPTION, e.Value, ProgressBarControl_PostingProgress.Properties.Maximum)

        If m_WaitDialog IsNot Nothing Then m_WaitDialog.SetDescription(e.DisplayText)
    End Sub

    Private Sub ProgressBarControl_ProcessingProgress_CustomDisplayText(sender As Object,
                                                                        e As DevExpress.XtraEditors.Controls.CustomDisplayTextEventArgs) _
        Handles ProgressBarControl_ProcessingProgress.CustomDisplayText
        Dim communicationTimeRemaining As String
        ' The end time still holds the default DateTime until the first timer tick with progress
        ' above zero, and until then the completion caption is shown instead of a time.
        If m_EstimatedCommsEndTime = Nothing Then
            communicationTimeRemaining = STR_COMPLETION_CAPTION
        Else
            communicationTimeRemaining = m_EstimatedCommsEndTime.ToString("HH:mm")
        End If
        e.DisplayText =
            String.Format(STR_PROCESSING_PROGRESS_CAPTION,
                          e.Value, ProgressBarControl_ProcessingProgress.Properties.Maximum, communicationTimeRemaining)
        ' Receive modes copy the full caption, including the end time, to the wait dialog. Other
        ' modes show only value and maximum.
        If m_WaitDialog IsNot Nothing Then
            Select Case m_CommunicationType
                Case CommunicationTypeEnum.Receive, CommunicationTypeEnum.ReceiveAutomatic
                    m_WaitDialog.SetDescription(e.DisplayText)
                Case Else
                    m_WaitDialog.SetDescription(String.Format(STR_PROCESSING_PROGRESS_CAPTION_SHORT, e.Value, ProgressBarControl_ProcessingProgress.Properties.Maximum))
            End Select

        End If
    End Sub

    Private Sub SimpleButton_ViewDetail_Click(sender As Object, e As EventArgs) Handles SimpleButton_ViewDetail.Click
        Try
            ' Opens the job manager modally for the posted job; Using disposes it after it closes.
            Using otheForm As New User_Interface.DialogJobManager(m_PostedJobDetails.ID)
                otheForm.ShowDialog(Me)
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(Me, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Estimates the end time by assuming every item takes the average time of the items done so
    ''' far. Example: 120 s elapsed with 40 of 200 items done gives 3 s per item and 600 s in total.
    ''' The estimate is then the start time plus 10 minutes, rounded up.
    ''' </summary>
    Private Sub Timer_CommsTimeCalculation_Tick(sender As Object, e As EventArgs) Handles _
        Timer_CommsTimeCalculation.Tick
        Try
            ' EditValue is the bar's running total, built up by the Increment calls in the
            ' progress handler.
            Dim progress As Integer = CInt(ProgressBarControl_ProcessingProgress.EditValue)
            Dim maxValue As Integer = ProgressBarControl_ProcessingProgress.Properties.Maximum
            Dim changeTime As TimeSpan = Now.Subtract(m_CommsStartTime)
            ' Zero progress is skipped. Dividing by it would give infinity or NaN, and the CInt
            ' below would then throw.
            If progress > 0 Then
                'Calculate average time taken to communications each item so far and total it up to obtain maximum 
                'comms time...
                Dim averageCommsTime As Double = changeTime.TotalSeconds / progress
                Dim totalCommsTime As Integer = CInt(maxValue * (averageCommsTime))

                'Estimated end time is the number of estimated seconds to communicate all data added to the start time, round
                'up to the closest minute.
                m_EstimatedCommsEndTime =
                    RoundUpTime(
                        m_CommsStartTime.AddSeconds(totalCommsTime),
                        TimeSpan.FromMinutes(1))

            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    Private Sub Timer_Monitor_Tick(sender As Object, e As EventArgs) Handles Timer_Monitor.Tick
        Try
            ' Scheduled tasks are looked at only while no communication page is shown.
            If WizardControl_Transfer.SelectedPage IsNot WizardPage8_GenerateJob And
               WizardControl_Transfer.SelectedPage IsNot WizardPage9_ProcessJob Then
                Dim nextTaskToExecute As SCHEDULED_TASKS = SQLCEDatabaseFunctions.GetNextTaskToExecute
                ' When no task is due, the null-conditional gives Nothing and no Case matches.
                Select Case nextTaskToExecute?.TYPE
                    Case CInt(ScheduledTask.Type.SendChanges), CInt(ScheduledTask.Type.CollectTotals)
                        'The following batch tasks need to auto start and stop the Data Transfer Wizard, so we need to
                        'be in a state where we are able to communicate...
                        'Note     Task executes batch jobs (for auto transfers)
                        '            1. Send MX Data  
                        '            2. SER Batch
                        m_Logger.Debug("Beginning auto close countdown")
                        ' The countdown is counted in ticks, and the auto-close label formats it
                        ' as seconds: 300 is shown as 05m:00s.
                        m_AutoCloseCountdown = 5 * 60
                        Timer_AutoClose.Start()
                End Select
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each tick stops Timer_Monitor, so repeated monitor ticks cannot reset the countdown, and
    ''' then decrements the count. If a communication page has since been shown, auto-close is
    ''' abandoned and monitoring resumes. Otherwise the remaining time is displayed, and at zero any
    ''' open job managers are closed and the dialog returns Cancel. For example, the first tick
    ''' takes 300 to 299 and shows 04m:59s.
    ''' </summary>
    Private Sub Timer_AutoClose_Tick(sender As Object, e As EventArgs) Handles Timer_AutoClose.Tick
        Try
            m_Logger.TraceFormat("Will auto close in {0} seconds", m_AutoCloseCountdown)
            Timer_Monitor.Stop()
            m_AutoCloseCountdown -= 1
            If WizardControl_Transfer.SelectedPage Is WizardPage8_GenerateJob Or
               WizardControl_Transfer.SelectedPage Is WizardPage9_ProcessJob Then
                m_Logger.Trace("Auto close cancelled as communications is now in progress")
                Timer_AutoClose.Stop()
                Timer_Monitor.Start()
                Exit Sub
            ElseIf m_AutoCloseCountdown > 0 Then
                Dim ts As TimeSpan = TimeSpan.FromSeconds(m_AutoCloseCountdown)
                Label_Autoclosing.Text = String.Format(Translate.GetScreenText("This dialog will close in {0:D2}m:{1:D2}s"), ts.Minutes,
                                                      ts.Seconds)
            Else
                ' Close Editor form screen.
                Dim listOfOpenJobManagers As List(Of Form) = (From openForm As Form In Application.OpenForms Where TryCast(openForm, User_Interface.DialogJobManager) IsNot Nothing Select openForm).ToList
                For Each f As Form In listOfOpenJobManagers
                    If TypeOf f Is User_Interface.DialogJobManager Then
                        m_Logger.Debug("DialogJobManager is open, closing it")
                        f.Close()
                    End If
                Next
                m_Logger.Trace("Auto closing")
                ' Setting DialogResult closes a form shown with ShowDialog, and the caller
                ' receives Cancel.
                DialogResult = DialogResult.Cancel
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            ' After any failure, monitoring is restarted so a later scheduled task can trigger the
            ' countdown again.
            Timer_Monitor.Start()
        End Try
    End Sub


    Private Sub BarButtonItem_Scales_SelectNone_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_Scales_SelectNone.ItemClick
        SetNodeCheckedStatus(MxTreeView_NetworkScales.Nodes, False)
        ' Next is set directly to match the result: nothing checked disables it, everything
        ' checked enables it.
        WizardControl_Transfer.SelectedPage.AllowNext = False
    End Sub

    Private Sub BarButtonItem_Scales_SelectAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_Scales_SelectAll.ItemClick
        SetNodeCheckedStatus(MxTreeView_NetworkScales.Nodes, True)
        WizardControl_Transfer.SelectedPage.AllowNext = True
    End Sub

    Private Sub BarButtonItem_None_Database_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_None_Database.ItemClick
        ' These list and design select-all and select-none buttons pass their own control to
        ' SetCheckState or SetDesignSelectedState. Unlike the scale buttons, they leave AllowNext
        ' alone.
        SetCheckState(CheckState.Unchecked, CheckedListBoxControl_Database)
    End Sub

    Private Sub BarButtonItem_SelectAll_Database_ItemClick(sender As Object,
                                                           e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectAll_Database.ItemClick
        SetCheckState(CheckState.Checked, CheckedListBoxControl_Database)
    End Sub

    Private Sub BarButtonItem_SelectNone_Media_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectNone_Media.ItemClick
        SetCheckState(CheckState.Unchecked, CheckedListBoxControl_Media)
    End Sub

    Private Sub BarButtonItem_SelectAll_Media_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectAll_Media.ItemClick
        SetCheckState(CheckState.Checked, CheckedListBoxControl_Media)
    End Sub

    Private Sub BarButtonItem_SelectNone_Configuration_ItemClick(sender As Object,
                                                                 e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectNone_Configuration.ItemClick
        SetCheckState(CheckState.Unchecked, CheckedListBoxControl_Configuration)
    End Sub

    Private Sub BarButtonItem_SelectAll_Configuration_ItemClick(sender As Object,
                                                                e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectAll_Configuration.ItemClick
        SetCheckState(CheckState.Checked, CheckedListBoxControl_Configuration)
    End Sub

    Private Sub BarButtonItem_SelectNone_Keyboards_ItemClick(sender As Object,
                                                             e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectNone_Keyboards.ItemClick
        SetDesignSelectedState(False, MXFlowLayoutPanel_Keyboards)
    End Sub

    Private Sub BarButtonItem_SelectAll_Keyboards_ItemClick(sender As Object,
                                                            e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectAll_Keyboards.ItemClick
        SetDesignSelectedState(True, MXFlowLayoutPanel_Keyboards)
    End Sub

    Private Sub BarButtonItem_SelectNone_Label_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectNone_Label.ItemClick
        SetDesignSelectedState(False, MXFlowLayoutPanel_Labels)
    End Sub

    Private Sub BarButtonItem_SelectAll_Label_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem_SelectAll_Label.ItemClick
        SetDesignSelectedState(True, MXFlowLayoutPanel_Labels)
    End Sub
End Class
