Imports System.IO
Imports System.ServiceProcess

Imports log4net

Public Class MXSchedulerServiceFunctions
    ''' <summary>
    ''' Every application instance gets its own Windows service name ("MXB$" plus the long instance
    ''' name), so the functions below act only on this instance's scheduler.
    ''' </summary>
    Private Shared ReadOnly LongInstanceName = IniFile.GetLongInstanceName
    Private Shared ReadOnly ServiceName = "MXB$" & LongInstanceName
    Private Shared ReadOnly ServicePath = Globals.ApplicationLocation & "\MXScheduler.exe"
    ''' <summary>
    ''' sc.exe and net.exe are taken from the Windows system folder rather than found through the
    ''' search path.
    ''' </summary>
    Private Shared ReadOnly ScPath As String = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.System), "sc.exe")
    Private Shared ReadOnly NetPath As String = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.System), "net.exe")
	Public Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXSchedulerServiceFunctions))

	''' <summary>
	''' Any status other than Running, including start or stop pending and paused, is reported as
	''' Stopped. An InvalidOperationException or NotImplementedException from the controller means
	''' NotInstalled; other exceptions reach the caller.
	''' </summary>
	Public Shared Function GetSchedulerServiceStatus() As SchedulerStateEnum
		m_Logger.Debug("Checking Scheduler status")

		Dim SchedulerState As SchedulerStateEnum = SchedulerStateEnum.Stopped
		Try
			Using ServiceController As New ServiceController(ServiceName)
				If ServiceController.Status = ServiceControllerStatus.Running Then
					m_Logger.DebugFormat("Service {0} is installed and started", ServiceController.ServiceName)
					SchedulerState = SchedulerStateEnum.Running
				Else
					m_Logger.DebugFormat("Service {0} is installed but is not running", ServiceController.ServiceName)
					SchedulerState = SchedulerStateEnum.Stopped
				End If
			End Using
		Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is NotImplementedException
			' Mono has no service controller on Linux (NotImplementedException): the service counts as not installed.
			m_Logger.Error("Service is not installed")
			m_Logger.Error(ex)
			SchedulerState = SchedulerStateEnum.NotInstalled
		End Try

		Return SchedulerState
	End Function

	''' <summary>
	''' Sends one custom command to this instance's scheduler service and returns True only when it
	''' was sent, or when no licence is loaded yet. It returns False when the service is not running
	''' or a caught exception occurred, since the function then ends without a Return.
	''' </summary>
	Public Shared Function SendCustomCommand(CustomCommand As CustomCommandEnum, Optional IsClosing As Boolean = False) As Boolean
		Dim userId As String = AppDomain.CurrentDomain.GetData("userId")

		Try
			'If the license is not defined then we can assume the program is starting
			'As this function is called from the license check all over the place
			'But when the program is actually running then we know it will have a license code
			If GlobalLicenseDetails.FeatureCode Is Nothing Then
				m_Logger.Debug("No feature code set, probably starting up so CustomCommand not sent")
				Return True
			End If

			'If not logged in with MXBusiness license or is admin then just close the connection
			'It should send custom to be able to open Polling Test with Pro.
			If (((GlobalLicenseDetails.FeatureCode <> "41")) And ((GlobalLicenseDetails.FeatureCode <> "46")) And (GlobalLicenseDetails.FeatureCode <> "47") Or userId = "admin") AndAlso Not IsClosing Then
				m_Logger.Debug("Logged in with non MXBusiness license, forcing CustomCommand to CustomCommand.UnInitialise")
				CustomCommand = CustomCommandEnum.UnInitialise
			End If

			m_Logger.Debug("Sending custom command " & System.Enum.GetName(GetType(MXSchedulerServiceFunctions.CustomCommandEnum), CustomCommand))

			Using ServiceController As New ServiceController(ServiceName)
				If ServiceController.Status = ServiceControllerStatus.Running Then
					'130 Is re-initialise the database
					ServiceController.ExecuteCommand(CustomCommand)
					m_Logger.Debug("Command sent")
					Return True
				Else
					Return False
				End If
			End Using
		Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is NotImplementedException
			m_Logger.Error(ex)
		End Try
	End Function

	''' <summary>
	''' Creates the service with automatic start, then starts it with net start, each in its own
	''' elevated process. True means only that both processes ran to exit, because Run ignores exit
	''' codes.
	''' </summary>
	Public Shared Function InstallSchedulerService(SchedulerLocation As String) As Boolean
		'http://www.codeproject.com/Articles/35773/Create-Windows-Service-Installation-Package-in-CS

		Dim Created As Boolean = Run(ScPath, String.Format("create ""{0}"" start= auto binPath= ""{1}"" displayName= ""MXBusiness Scheduler ({2})""", ServiceName, ServicePath, LongInstanceName), True)
		Dim Started As Boolean = Run(NetPath, String.Format("start ""{0}""", ServiceName), True)
		Return Created AndAlso Started
	End Function

	''' <summary>
	''' Stop is run before delete. Both commands run even if the first fails, since both values are
	''' computed before AndAlso.
	''' </summary>
	Public Shared Function RemoveSchedulerService(SchedulerLocation As String) As Boolean
		Dim Stopped As Boolean = Run(NetPath, String.Format("stop ""{0}""", ServiceName), True)
		Dim Deleted As Boolean = Run(ScPath, String.Format("delete ""{0}""", ServiceName), True)
		Return Stopped AndAlso Deleted
	End Function

	''' <summary>
	''' UseShellExecute must be True for the "runas" verb to raise an elevation prompt. Refusing
	''' that prompt, or any other start failure, throws and gives False. A process that starts and
	''' exits gives True whatever its exit code.
	''' </summary>
	Private Shared Function Run(FileName As String, Arguments As String, Elevated As Boolean) As Boolean
		Try
			Using Process As New Process
				With Process.StartInfo
					.Arguments = Arguments
					.FileName = FileName
					.UseShellExecute = True
					If Elevated Then
						.Verb = "runas"
					End If
					.WindowStyle = ProcessWindowStyle.Hidden
					.WorkingDirectory = Globals.ApplicationLocation
				End With

				Process.Start()
				' Waiting lets InstallSchedulerService start the service only after sc create has
				' finished.
				Process.WaitForExit()
			End Using

			Return True
		Catch ex As Exception
			m_Logger.Error(ex)
			Return False
		End Try
	End Function

	Public Enum SchedulerStateEnum
		NotInstalled
		Running
		Stopped
	End Enum

	''' <summary>
	''' Values sent through ServiceController.ExecuteCommand. They sit inside the 128 to 255 range
	''' that custom service commands must use.
	''' </summary>
	Public Enum CustomCommandEnum
		Initialise = 129
		ReInitialise = 130
		UnInitialise = 131
		RefreshSettings = 132
		LogOffUser = 133
	End Enum

End Class
