Imports Database
Imports System.Threading
Imports System.ServiceModel
Imports System.Security.Principal
Imports JobManager.Objects
Imports GalleNix
Imports ScheduledTask = GalleNix.ScheduledTask

''' <summary>
''' Coordinates this tool with the MXScheduler service through a global mutex, held while the
''' tool reports itself busy.
''' </summary>
Public Class MXSchedulerWSInterface

    Private Const STR_URI As String = "http://localhost:{0}/MXScheduler"

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXSchedulerWSInterface))
    ''' <summary>
    ''' Set while this process holds the global mutex. Nothing when it is not held.
    ''' </summary>
    Private Shared m_Mutex As Mutex

    Private Shared ReadOnly m_ExecuteTaskLock As New Object

    ''' <summary>
    ''' BusyState True blocks behind a wait dialog until the global mutex is acquired. False
    ''' releases it. StartingUp skips both and only checks service status. ApplicationException
    ''' goes to the caller. Anything else is logged and shown here.
    ''' </summary>
    Friend Shared Sub SetMXBusinessState(ByVal BusyState As Boolean, Optional StartingUp As Boolean = False)
        Try

            ' Other feature codes skip all mutex handling.
            If GlobalLicenseDetails.FeatureCode <> "41" And
                GlobalLicenseDetails.FeatureCode <> "46" And
                GlobalLicenseDetails.FeatureCode <> "47" Then Exit Sub

            Try
                ' Check if the MXScheduler service is installed and running
                Select Case MXSchedulerServiceFunctions.GetSchedulerServiceStatus
                    Case MXSchedulerServiceFunctions.SchedulerStateEnum.NotInstalled
                        m_Logger.Debug("Scheduler service is not installed")
                        'Don't bother setting global state if the MXScheduler service is not installed
                        Exit Sub
                    Case MXSchedulerServiceFunctions.SchedulerStateEnum.Stopped
                        m_Logger.Debug("Scheduler service is not started")
                    Case MXSchedulerServiceFunctions.SchedulerStateEnum.Running
                    Case Else
                        Exit Sub
                End Select

            Finally
                ' Exit Sub inside the Try still runs this Finally block, so the acquire or
                ' release below happens whatever the service status.
                If Not StartingUp Then
                    If BusyState Then
                        Using WaitDialog As New DialogPleaseWait(0)
                            Dim WaitParams As New GetGlobalMutexThreadStateObject(WaitDialog)
                            WaitDialog.Caption = Localisation.Translate.GetScreenText("Please wait...")

                            'Necessary to avoid the wait dialog being unable to gain focus
                            WaitDialog.TopMost = False

                            ' The worker polls for the mutex while this thread sits in the
                            ' dialog's modal loop. The worker closes the dialog when it
                            ' finishes.
                            ThreadPool.QueueUserWorkItem(AddressOf GetGlobalMutex, WaitParams)

                            If Thread.CurrentThread.ManagedThreadId = Globals.MainThreadID Then
                                'Show a dialog if we are being called from the UI thread
                                WaitDialog.ShowDialog(Form.ActiveForm)

                            Else
                                'Show a dialog in an invisble state if this call is being run on a background thread
                                'Eaither way a dialog (even it's invisible) is required if we wish to prevent the user being able to close this application
                                '(This behaviour will be prevented unless a dialog is open)
                                WaitDialog.Opacity = 0D
                                WaitDialog.ShowDialog()
                            End If

                            'If an exception was thrown, rethrow it on this thread now that the dialog has closed
                            If WaitParams.ThrowableException IsNot Nothing Then Throw WaitParams.ThrowableException

                        End Using
                    Else
                        If m_Mutex IsNot Nothing Then
                            ' A mutex is owned by the thread that acquired it, and that is
                            ' this dialog's thread via Invoke. Releasing from another thread
                            ' makes ReleaseMutex throw ApplicationException, which the outer
                            ' Catch rethrows.
                            m_Mutex.ReleaseMutex()
                            m_Mutex = Nothing
                            m_Logger.Debug("Global mutex released")
                        End If
                    End If
                End If
            End Try


        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            m_Logger.Error(ex)

            Globals.Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Worker that retries once a second. Each attempt is marshalled to the dialog's thread so
    ''' that thread owns the mutex. The dialog is always closed at the end, which lets
    ''' ShowDialog return in the caller.
    ''' </summary>
    Private Shared Sub GetGlobalMutex(ByVal State As Object)
        Dim GetGlobalMutexThreadState = DirectCast(State, GetGlobalMutexThreadStateObject)

        Try
            Do
                'Wait for the dialog to be ready to recieve calls to Invoke (under Mono the handle exists a moment before Invoke goes to its thread)
                While Not (GetGlobalMutexThreadState.WaitDialog.IsHandleCreated AndAlso GetGlobalMutexThreadState.WaitDialog.InvokeRequired)
                    Thread.Sleep(1)
                End While

                GetGlobalMutexThreadState.WaitDialog.Invoke(New AttemptToGetGlobalMutex_Callback(AddressOf AttemptToGetGlobalMutex), State)

                'Stop once the mutex is ours or an exception has been raised
                If GetGlobalMutexThreadState.IsMutexOurs Or GetGlobalMutexThreadState.ThrowableException IsNot Nothing Then Exit Sub

                Thread.Sleep(1000)
            Loop

        Finally
            GalleNix.Common.CloseDialog(GetGlobalMutexThreadState.WaitDialog)

        End Try
    End Sub

    'Declare a delagate to invoke the AttemptToGetGlobalMutex sub in the main thread (as required by this method)
    Private Delegate Sub AttemptToGetGlobalMutex_Callback(ByRef state As Object)
    ''' <summary>
    ''' Runs on the dialog's thread. A TimeoutException means the mutex is held elsewhere. In
    ''' that case the scheduler's status is shown in the dialog while the description is still
    ''' empty. An idle result leaves it empty, so it is queried again next second.
    ''' </summary>
    Private Shared Sub AttemptToGetGlobalMutex(ByRef state As Object)
        'Get access to the required properties
        Dim GetGlobalMutexThreadState = DirectCast(state, GetGlobalMutexThreadStateObject)

        Try
            'Reset the communication objects to default
            GetGlobalMutexThreadState.IsMutexOurs = False
            GetGlobalMutexThreadState.ThrowableException = Nothing

            m_Mutex = GalleNix.Common.GetGlobalMutex(0)

            'Signal that this thread should carry on, as we own the mutex
            GetGlobalMutexThreadState.IsMutexOurs = True

        Catch tie As TimeoutException


            Try
                If GetGlobalMutexThreadState.WaitDialog.Description = "" Then GetGlobalMutexThreadState.WaitDialog.SetDescription(CheckSchedulerStatus)

            Catch enfe As EndpointNotFoundException
                m_Logger.Error(tie)
                GetGlobalMutexThreadState.ThrowableException = New ApplicationException(Localisation.Translate.GetScreenText("Could not connect to the MXScheduler service, please ensure that the port number being used for it's URL is available.\r\n\r\nThis action will not be possible until this situation is corrected."))

            Catch tie2 As TimeoutException
                m_Logger.Error(tie)
                GetGlobalMutexThreadState.ThrowableException = New ApplicationException(Localisation.Translate.GetScreenText("Timeout occurred when attempting to connect to the MXScheduler service. This could be becuase it is currently busy performing a scheduled task, please wait a few minutes and try again.\r\n\r\nIf the issue persists please reboot the system and try again."))
            End Try

        Catch ex As Exception
            ' Any other failure stops polling and is rethrown on the caller's thread once the
            ' dialog closes.
            GetGlobalMutexThreadState.ThrowableException = ex
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the caller, the worker and the dialog-thread callback. Values are written on
    ''' the dialog thread and read by the worker after Invoke returns.
    ''' </summary>
    Friend Class GetGlobalMutexThreadStateObject
        Public Sub New()
        End Sub

        Public Sub New(ByVal WaitDialog As DialogPleaseWait)
            Me.WaitDialog = WaitDialog
        End Sub

        Public Property WaitDialog As DialogPleaseWait
        Public Property ThrowableException As Exception
        Public Property IsMutexOurs As Boolean
    End Class

    ''' <summary>
    ''' Asks the scheduler over a named pipe what it is doing. Returns "" when idle or on any
    ''' error, so polling for the mutex carries on. The call runs on the dialog's thread, so a
    ''' slow reply holds that thread up to the send timeout.
    ''' </summary>
    Private Shared Function CheckSchedulerStatus() As String
        Dim ServiceProxy As IMXSchedulerIPC = SchedulerProxy()
        Dim StatusMessage As String = ""

        Try
            'Get a status object from the server
            Dim Status = ServiceProxy.IsBusy
            If Status.j Then
                'Get the localised name of the task type
                Dim TaskName = Localisation.Translate.GetScreenText(System.Enum.GetName(GetType(ScheduledTask.Type), Status.TaskType))

                m_Logger.DebugFormat("MXScheduler busy state is - IsBusy = {0} Task = {1}", Status, TaskName)
                'Set the busy message details UI
                StatusMessage = String.Format(Localisation.Translate.GetScreenText("Scheduler is busy performing a {0} task."), TaskName)
            End If

        Catch ex As Exception
            'Don't let any exceptions from reading the state get in the way of actually getting the mutex
            'As connections to the service are timing out this needs to not get in the way

        Finally
            DirectCast(ServiceProxy, ICommunicationObject).Abort()
        End Try

        Return StatusMessage
    End Function

    ''' <summary>
    ''' A client of the scheduler's IMXSchedulerIPC service.
    ''' </summary>
    Private Shared Function SchedulerProxy() As IMXSchedulerIPC
        ' The pipe address includes the instance name, so each instance talks to its own
        ' scheduler.
        Dim ServiceBaseURI = String.Format("http://localhost:8731/MXScheduler/{0}", IniFile.GetLongInstanceName)

        'Create an endpoint for the service in question, which uses the NetNamedPipeBinding
        Dim Binding As New BasicHttpBinding()
        'Set the timeouts to 8 hours
        Binding.SendTimeout = New TimeSpan(8, 0, 0)
        Binding.ReceiveTimeout = New TimeSpan(8, 0, 0)
        Dim endpoint_address As New EndpointAddress(ServiceBaseURI)

        'Create a proxy used to manage the connection used to read exceptions from the service
        Return ChannelFactory(Of IMXSchedulerIPC).CreateChannel(Binding, endpoint_address)
    End Function

    Public Shared Sub ExecuteTask(TaskID As Long)
        m_Logger.Debug("Attempting to execute task with ID " & TaskID)

        Try
            ' A zero timeout returns at once, so a second call shows a message instead of
            ' waiting. Monitor is re-entrant, so a nested call on the same thread still gets
            ' in.
            If Monitor.TryEnter(m_ExecuteTaskLock, 0) Then

                Try
                    ' Asks the running scheduler to start the task.
                    SchedulerProxy().StartTask(CInt(TaskID))
                Finally
                    Monitor.Exit(m_ExecuteTaskLock)
                End Try
            Else
                GalleNix.Common.ShowMessage("A previously executed task is currently running please wait for that to complete before trying again", "Already running", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Form.ActiveForm)
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            GalleNix.Common.ShowException(ex, Globals.Dialog_Exception, Form.ActiveForm)

        End Try

    End Sub
End Class
