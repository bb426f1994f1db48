Imports GalleNix
Imports JobManager

Partial Public Class DialogDataTransferWizard

    ''' <summary>
    ''' Re-imports the project's unprocessed (failed) totals files; the failures left are handed
    ''' back in the state object, and the wait dialog is closed.
    ''' </summary>
    Private Sub ProcessTotals(ByVal State As Object)
        Dim StateObject As ProcessTotalsThreadStateObject = CType(State, ProcessTotalsThreadStateObject)
        Try
            StateObject.Failures = JobProcessor.ImportTotals(CurrentProject.GetUnprocessedTotalsFiles(), CurrentProject.Database, True)
        Catch ex As Exception
            GalleNix.Common.SetDialogVisibility(StateObject.WaitDialog, False)
            m_Logger.Error(ex)
            GalleNix.Common.ShowException(ex, Dialog_Exception, Me)
        Finally
            GalleNix.Common.CloseDialog(StateObject.WaitDialog)
        End Try
    End Sub

    ''' <summary>
    ''' After the transfer: closes the wait dialog of a hidden run; a run that closes itself on
    ''' success closes when the job ended ProcessedOk, and is shown otherwise so its result is seen.
    ''' </summary>
    Private Sub DoPostCommunicationsWork()
        GalleNix.Common.CloseDialog(m_WaitDialog)
        If m_AutoCloseOnSuccess AndAlso m_JobState = JobProcessor.JobStateEnum.ProcessedOk Then
            Close()
        ElseIf Opacity = 0 Then
            Opacity = 1
        End If
    End Sub

    ''' <summary>
    ''' Asks the job processing worker to stop; its completion handler shows the cancelled state.
    ''' </summary>
    Private Sub CancelJobProcessing()
        If BackgroundWorker_ProcessJob.IsBusy Then BackgroundWorker_ProcessJob.CancelAsync()
    End Sub

End Class
