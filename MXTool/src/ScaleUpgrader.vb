Imports System.ComponentModel
Imports System.IO
Imports JobManager

''' <summary>
''' Upgrades the firmware of a set of scales for DialogUpgradeWizard. Each scale gets one
''' JobManager.JobUpgrade (backup, firmware through the RUA upgrade task, re-detect, convert and
''' restore), run on its own BackgroundWorker; the workers' events are raised on the thread that
''' called RunAsync.
''' </summary>
Public Class ScaleUpgrader

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(ScaleUpgrader))

    ''' <summary>
    ''' The RUA task run from the firmware package.
    ''' </summary>
    Private Const UPGRADE_TASK As String = "upgrade"

    Public Delegate Sub CompleteEventHandler(ByVal result As RunWorkerCompletedEventArgs)

    ''' <summary>
    ''' Raised once every worker has completed.
    ''' </summary>
    Public Event Complete As CompleteEventHandler

    ''' <summary>
    ''' One scale's upgrade: the JobUpgrade and the worker running it.
    ''' </summary>
    Public Class ScaleWorker
        Implements IJobCollectionItem

        Public Event ProgressChanged As ProgressChangedEventHandler Implements IJobCollectionItem.ProgressChanged
        Public Event Completed As RunWorkerCompletedEventHandler Implements IJobCollectionItem.Completed

        Private ReadOnly m_scale As NetworkScale
        Private ReadOnly m_firmware As FileInfo
        Private ReadOnly m_backup As Boolean
        Private ReadOnly m_networkProject As Project
        Private m_job As JobUpgrade
        Private m_result As RunWorkerCompletedEventArgs
        Friend WithEvents m_bw As BackgroundWorker
        ''' <summary>
        ''' The project an ad hoc upgrade backs the scale up into (Nothing in network mode).
        ''' </summary>
        Friend backupProject As Project
        Friend backupSaved As Boolean

        Friend Sub New(ByVal scale As NetworkScale, ByVal firmware As FileInfo, ByVal networkProject As Project, ByVal backup As Boolean)
            m_scale = scale
            m_firmware = firmware
            m_networkProject = networkProject
            m_backup = backup
        End Sub

        Public ReadOnly Property scale As NetworkScale
            Get
                Return m_scale
            End Get
        End Property

        Public ReadOnly Property worker As IJobCollectionItem
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property job As IJob Implements IJobCollectionItem.job
            Get
                Return m_job
            End Get
        End Property

        ''' <summary>
        ''' Same rule as a job group item: finished without error or cancel, and ProcessedOk.
        ''' </summary>
        Public ReadOnly Property isCompletedSucessfully As Boolean Implements IJobCollectionItem.isCompletedSucessfully
            Get
                If m_result Is Nothing OrElse m_result.Error IsNot Nothing OrElse m_result.Cancelled Then Return False
                Return TypeOf m_result.Result Is JobProcessor.JobStateEnum AndAlso
                    CType(m_result.Result, JobProcessor.JobStateEnum) = JobProcessor.JobStateEnum.ProcessedOk
            End Get
        End Property

        Friend ReadOnly Property isFinished As Boolean
            Get
                Return m_result IsNot Nothing
            End Get
        End Property

        Friend ReadOnly Property completionError As Exception
            Get
                Return If(m_result Is Nothing, Nothing, m_result.Error)
            End Get
        End Property

        ''' <summary>
        ''' The scale as detected after the firmware update (Nothing until then).
        ''' </summary>
        Public Function getDetectedScale() As Asset_Scanner.Asset
            Return If(m_job Is Nothing, Nothing, m_job.getDetectedScale())
        End Function

        ''' <summary>
        ''' The comms job ids of the upgrade's steps, for the job manager dialog.
        ''' </summary>
        Public Function GetJobIds() As ICollection(Of Long)
            Return If(m_job Is Nothing, New Long() {}, m_job.GetJobIds())
        End Function

        Friend Sub Start()
            m_bw = New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
            m_bw.RunWorkerAsync()
        End Sub

        Friend Sub Cancel()
            If m_bw IsNot Nothing AndAlso m_bw.IsBusy Then m_bw.CancelAsync()
        End Sub

        Private Sub m_bw_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles m_bw.DoWork
            If m_networkProject IsNot Nothing Then
                m_job = JobUpgrade.createNetworkJob(m_scale, m_networkProject, m_firmware.FullName, UPGRADE_TASK)
            Else
                If m_backup Then
                    ' Projects are created one at a time; each lives in its own temporary folder.
                    SyncLock GetType(ScaleUpgrader)
                        backupProject = ScaleProjects.Create(String.Format("{0} {1} {2:yyyy-MM-dd HH-mm-ss}", m_scale.NetworkType, m_scale.ScaleAddress, Now),
                                                             m_scale.NetworkType, m_scale.NetworkVersion, True, "", False, "")
                    End SyncLock
                    backupProject.Open(False)
                End If
                m_job = JobUpgrade.createAdHocJob(m_scale, backupProject, m_firmware.FullName, UPGRADE_TASK, m_backup)
            End If
            m_job.DoJob(m_bw, e)
        End Sub

        Private Sub m_bw_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles m_bw.ProgressChanged
            RaiseEvent ProgressChanged(Me, e)
        End Sub

        Private Sub m_bw_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles m_bw.RunWorkerCompleted
            If e.Error IsNot Nothing Then m_Logger.Error("upgrade of scale " & m_scale.ScaleAddressWithPort & " failed", e.Error)
            ' Result cannot be read from the event args once the worker has thrown or been cancelled.
            m_result = New RunWorkerCompletedEventArgs(If(e.Error Is Nothing AndAlso Not e.Cancelled, e.Result, Nothing), e.Error, e.Cancelled)
            Try
                RaiseEvent Completed(Me, m_result)
            Catch ex As Exception
                m_Logger.Error("exceptions while raising worker Completed", ex)
            End Try
        End Sub
    End Class

    Private ReadOnly m_workers As New List(Of ScaleWorker)
    Private ReadOnly m_project As Project
    Private ReadOnly m_backupFileName As String
    Private m_overallError As Exception

    Private Sub New(ByVal scales As List(Of NetworkScale), ByVal firmware As FileInfo, ByVal project As Project, ByVal backupFileName As String, ByVal backup As Boolean)
        m_project = project
        m_backupFileName = backupFileName
        For Each scale As NetworkScale In scales
            m_workers.Add(New ScaleWorker(scale, firmware, project, backup))
        Next
    End Sub

    ''' <summary>
    ''' Upgrades the current project's scales: the project is first backed up to backupFileName,
    ''' then converted and restored to each upgraded scale.
    ''' </summary>
    Public Shared Function createNetworkUpgrader(ByVal scales As List(Of NetworkScale), ByVal firmware As FileInfo, ByVal backupFileName As String) As ScaleUpgrader
        Return New ScaleUpgrader(scales, firmware, CurrentProject, backupFileName, False)
    End Function

    ''' <summary>
    ''' Upgrades scales found on the network; with backup each scale's data is backed up into a
    ''' temporary project and restored after the upgrade.
    ''' </summary>
    Public Shared Function createAdHocUpgrader(ByVal scales As List(Of NetworkScale), ByVal firmware As FileInfo, ByVal backup As Boolean) As ScaleUpgrader
        Return New ScaleUpgrader(scales, firmware, Nothing, Nothing, backup)
    End Function

    Public Function GetWorkers() As List(Of ScaleWorker)
        Return m_workers
    End Function

    ''' <summary>
    ''' The ScaleWorker whose worker raised an event.
    ''' </summary>
    Public Function getScaleWorker(ByVal eventSender As Object) As ScaleWorker
        Return m_workers.FirstOrDefault(Function(w) w.worker Is eventSender)
    End Function

    ''' <summary>
    ''' The first error that stopped the upgrade or one of its scales.
    ''' </summary>
    Public ReadOnly Property OverallError As Exception
        Get
            If m_overallError IsNot Nothing Then Return m_overallError
            Return m_workers.Select(Function(w) w.completionError).FirstOrDefault(Function(ex) ex IsNot Nothing)
        End Get
    End Property

    ''' <summary>
    ''' True while an ad hoc backup project holds data of a scale whose upgrade did not complete.
    ''' </summary>
    Public ReadOnly Property isProjectsNeedSaving As Boolean
        Get
            Return m_workers.Any(Function(w) w.backupProject IsNot Nothing AndAlso Not w.backupSaved AndAlso w.isFinished AndAlso Not w.isCompletedSucessfully)
        End Get
    End Property

    ''' <summary>
    ''' Starts every scale's upgrade. Call it on the owner's (UI) thread: the workers raise their
    ''' events there.
    ''' </summary>
    Public Sub RunAsync(ByVal owner As IWin32Window)
        If m_project IsNot Nothing AndAlso Not String.IsNullOrEmpty(m_backupFileName) Then
            Try
                ' As FormMain.BackupProject: closed for the export, then reopened.
                m_Logger.Debug("Backing up project to " & m_backupFileName)
                If Not m_project.Close(False) Then Throw New OperationCanceledException("Backup cancelled")
                Try
                    m_project.Export(m_backupFileName, False, True, False)
                Finally
                    m_project.Open(False)
                End Try
            Catch ex As Exception
                m_Logger.Error("project backup failed; no scale is upgraded", ex)
                m_overallError = ex
                RaiseEvent Complete(New RunWorkerCompletedEventArgs(Nothing, ex, False))
                Return
            End Try
        End If
        For Each w As ScaleWorker In m_workers
            AddHandler w.Completed, AddressOf WorkerCompleted
            w.Start()
        Next
    End Sub

    Private Sub WorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        RemoveHandler CType(sender, ScaleWorker).Completed, AddressOf WorkerCompleted
        If m_workers.All(Function(w) w.isFinished) Then
            RaiseEvent Complete(New RunWorkerCompletedEventArgs(Nothing, OverallError, False))
        End If
    End Sub

    Public Sub Cancel()
        For Each w As ScaleWorker In m_workers
            w.Cancel()
        Next
    End Sub

    ''' <summary>
    ''' Exports each backup project of a scale whose upgrade did not complete into dir.
    ''' </summary>
    Public Sub SaveBackupProjectsFailedUpgrades(ByVal dir As String)
        For Each w As ScaleWorker In m_workers
            If w.backupProject Is Nothing OrElse w.backupSaved OrElse w.isCompletedSucessfully Then Continue For
            w.backupProject.Close(False)
            w.backupProject.Export(Path.Combine(dir, w.backupProject.ProjectName & ".mxb"), False, True, False)
            w.backupSaved = True
        Next
    End Sub

End Class
