/*
 * Runs as a Windows service that executes scheduled tasks from the local database: once a minute
 * it takes the next due task, runs it, and writes the result and the next due time back to the
 * task row. It also hosts an IPCServer WCF endpoint whose calls can start a task outside the
 * schedule. OnStart, resume and custom commands call Initialise, which loads settings,
 * translations and the timer. Stop, suspend and shutdown call Uninitialise, which waits for the
 * running task and then tears these down. Backup and job deletion run directly on the calling
 * thread. Communication tasks pass through two BackgroundWorkers in turn, one building a job and
 * one processing it, while the caller spins on m_BackgroundWorkerBusy. The steps share static
 * fields (m_TaskType, m_JobId, lastJobstate), so only one task may run at a time: m_TimerLock
 * enforces this inside the process and a global mutex enforces it across processes.
 */
using DormeTo.MXScheduler.Exceptions;
using Localisation;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration.Install;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.ServiceModel;
using System.ServiceModel.Channels;
using System.ServiceProcess;
using System.Threading;
using System.Xml.Serialization;
using DB = Database;

namespace DormeTo.MXScheduler
{
    /// <summary>
    /// Most scheduler state lives in static fields. The single instance built by Main is published
    /// through Instance, so static entry points such as ExecuteSpecificTask can reach its
    /// background workers.
    /// </summary>
    public class MXSchedulerService : System.ServiceProcess.ServiceBase
    {
        /// <summary>
        /// Guards Initialise against reentry. It is taken with a zero timeout, so a second caller
        /// returns at once with the current m_Initialised value instead of waiting.
        /// </summary>
        private static readonly object m_InitialiseLock    = new object();
        /// <summary>
        /// Serialises task execution between the timer callback and ExecuteSpecificTask within this
        /// process. Both take it with a zero timeout and give up when it is held.
        /// </summary>
        private static readonly object m_TimerLock         = new object();
        /// <summary>
        /// Reassigned by ConfigureLogger once the log4net configuration file has been loaded.
        /// </summary>
        private static log4net.ILog m_Logger               = log4net.LogManager.GetLogger(typeof(MXSchedulerService));
        /// <summary>
        /// Folder of the running assembly, set in the constructor; InitialiseAssemblies looks for
        /// the Language folder beneath it.
        /// </summary>
        private static string m_ApplicationLocation;
        /// <summary>
        /// Language last passed to Translate.Initialise; it is compared with the current setting so
        /// translations reload only when the language changes.
        /// </summary>
        private static string m_CurrentLanguage            = "";
        /// <summary>
        /// True while a task body runs. WaitForCurrentTaskToComplete polls it, and the IsBusy
        /// property reports it together with m_TaskType.
        /// </summary>
        private static bool m_IsBusy;
        /// <summary>
        /// Type of the task now running, or None. The job builder, GetNetworkScales and both
        /// completion handlers branch on it, so it must be set before a comms job starts.
        /// </summary>
        private static GalleNix.ScheduledTask.Type m_TaskType;

        /// <summary>
        /// Used both as the first delay and as the period of the scheduling timer: 60000 ms gives
        /// one tick per minute.
        /// </summary>
        private const int INT_TIMER_INTERVAL               = 60000;        // every minute
        /// <summary>
        /// ConfigureWindowsEventLog registers this event source against the custom log named below
        /// when the source is missing.
        /// </summary>
        private const string STR_SCHEDULER_EVENT_SOURCE    = "MXScheduler"; // change the name here
        private const string STR_MXLOG_EVENT_LOG           = "MXBusinessScheduler"; // change the name here

        /// <summary>
        /// Set only at the end of a successful Initialise; cleared by Uninitialise or by a failing
        /// RefreshSettings.
        /// </summary>
        private bool                                       m_Initialised   = false;
        /// <summary>
        /// Created in Initialise and disposed in Uninitialise and Dispose; null until the first
        /// successful initialisation.
        /// </summary>
        private System.Threading.Timer                     m_Timer;
        /// <summary>
        /// ID of the job posted by the builder, or null when none was produced. The processor
        /// worker requires a value, and its completion handler clears it.
        /// </summary>
        private System.Nullable<long>                      m_JobId;
        /// <summary>
        /// Outcome of the last comms job. GenerateAndProcessCommsJob presets it to ProcessedOk, the
        /// completion handlers overwrite it, and ExecuteSpecificTask turns it into its return
        /// value.
        /// </summary>
        private static JobManager.JobProcessor.JobStateEnum lastJobstate;
        private JobManager.PostedJobDetails                m_PostedJobDetails;
        /// <summary>
        /// Handshake flag: set before a worker starts and cleared in that worker's
        /// RunWorkerCompleted handler, while GenerateAndProcessCommsJob spins on it.
        /// </summary>
        private bool                                       m_BackgroundWorkerBusy;
        /// <summary>
        /// Lets a license failure that repeats on every tick write its event log entry and alert
        /// only once, until a run succeeds or fails for another reason.
        /// </summary>
        private bool                                       previousExceptionWasInvalidLicence;

		#region Process Entry Point

        public static void Main()
        {
            // Registration happens before ServiceBase.Run, so it is in place before any service
            // callback runs; Run blocks until the service stops.
            EntityFrameworkResources.ResourceResolver.Register();
            ServiceBase.Run(new MXSchedulerService());
        }

        #endregion // Process Entry Point

        private System.ComponentModel.IContainer components;
        private System.Diagnostics.EventLog eventLog_Scheduler;
        /// <summary>
        /// Builds a comms job on a worker thread; its completion handler publishes the outcome
        /// through m_JobId and lastJobstate.
        /// </summary>
        private System.ComponentModel.BackgroundWorker backgroundWorker_JobBuilder;
        /// <summary>
        /// Processes the job posted by the builder; it is started only when m_JobId has a value.
        /// </summary>
        private BackgroundWorker backgroundWorker_JobProcessor;
        
        public MXSchedulerService()
        {
            // InitializeComponent must run first because it creates eventLog_Scheduler, which
            // ConfigureWindowsEventLog and the error path of ConfigureLogger both use.
            this.InitializeComponent();

            m_ApplicationLocation = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            ConfigureWindowsEventLog();
            ConfigureLogger();

            // Static members such as ExecuteSpecificTask use this to reach the instance's workers;
            // Dispose clears it.
            Instance = this;
        }

        protected override void OnStart(string[] args)
        {
            base.OnStart(args);

            m_Logger.Debug("Starting Service =====================================================================================================================");

            // The WCF host opens on its own background thread so OnStart is not held up by it, and
            // as a background thread it does not keep the process alive.
            Thread IPCThread = new Thread(new ThreadStart(InitialiseIPCServer));
            IPCThread.IsBackground = true;
            IPCThread.Start();

            // A false result leaves the service running without a timer. A later Initialise custom
            // command, a resume, or an OnTimedEvent call through IPCServer tries again.
            if (Initialise())
            {
                m_Logger.Debug("Service started successfully");
            }
            else
            {
                m_Logger.Debug("Service started but not initialised");
            }
        }

        protected override void OnContinue()
        {
            base.OnContinue();
        }

        protected override void OnPause()
        {
            base.OnPause();
        }

        protected override void OnStop()
        {
            base.OnStop();

            m_Logger.Debug("Stopping service");
            try
            {
                // Waits up to the default 120 seconds for a running task before disposing the
                // timer and the database state.
                Uninitialise();
            }
            catch (Exception e)
            {
                m_Logger.Error(e);
                this.ExitCode = -1;
            }
            finally
            {
                m_Logger.Debug("Service stopped");
            }
        }

        protected override bool OnPowerEvent(PowerBroadcastStatus powerStatus)
        {
            base.OnPowerEvent(powerStatus);

            m_Logger.Debug("Power state change detected - state is " + Enum.GetName(typeof(PowerBroadcastStatus), powerStatus));
            
            // Every handled status sets this to true, so it stays false only when an exception
            // escapes, and false refuses a suspend query.
            bool RetVal = false;
            
            try
            {
                switch (powerStatus)
                {
                    case (PowerBroadcastStatus.QuerySuspend):
                    case (PowerBroadcastStatus.Suspend):
                        {
                            // The service tears down before sleep, first waiting for any running
                            // task, so the timer and database state are rebuilt on resume.
                            m_Logger.Debug("Getting ready for suspension...");
                            Uninitialise();
                            RetVal = true;
                            break;
                        }

                    case (PowerBroadcastStatus.QuerySuspendFailed):
                        {
                            // QuerySuspend had already uninitialised the service, and the suspend
                            // did not happen, so the service brings itself back up.
                            m_Logger.Debug("Either we or another service told windows not to suspend.");
                            Initialise();
                            RetVal = true;
                            break;
                        }

                    case (PowerBroadcastStatus.ResumeCritical):
                    case (PowerBroadcastStatus.ResumeSuspend):
                    case (PowerBroadcastStatus.ResumeAutomatic):
                    {
                        // Rebuilds the timer and settings that the suspend branch released; if the
                        // service was still initialised, this only refreshes settings.
                        Initialise();
                        RetVal = true;
                        break;
                    }

                    default:
                        RetVal = true;
                        break;
                }
            }
            catch (System.TimeoutException tex)
            {
                m_Logger.Debug(tex.Message);
            }
            catch (Exception e)
            {
                m_Logger.Error(e);
            }
            
            return RetVal;
        }

        protected override void OnShutdown()
        {
            base.OnShutdown();

            m_Logger.Debug("System is shutting down");
            try
            {
                // Same teardown as OnStop. This callback fires because InitializeComponent sets
                // CanShutdown.
                Uninitialise();
            }
            catch (Exception e)
            {
                m_Logger.Error(e);
            }
        }

        protected override void OnSessionChange(SessionChangeDescription changeDescription)
        {
            base.OnSessionChange(changeDescription);

            // Session changes are only logged; CanHandleSessionChangeEvent in InitializeComponent
            // enables this callback.
            m_Logger.DebugFormat("Session changed. SessionID = {0} Reason = {1}", changeDescription.SessionId, changeDescription.Reason);
        }

        /// <summary>
        /// The timer's call (state null) runs the next due task; IPCServer.StartTask passes the ID of the task to run now.
        /// </summary>
        protected internal void OnTimedEvent(object state)
        {
            //Monitor.TryEnter(m_TimerLock, 0) response returns immediately.
            // if the lock is not taken the state status and date/time time will not be updated
            // if the timer event occurs twice then second event will not be processed
            // ie sequential events wont be missed although they will be delayed slightly.

            if (Monitor.TryEnter(m_TimerLock, 0))
            {
                // Timer ticks arrive on thread-pool threads, so overlapping ticks or an IPC call
                // can arrive together; the zero-timeout lock above lets only one of them through.
                GalleNix.ILogExtensions.Trace(m_Logger, "OnTimedEvent - Checking for scheduled task to execute");

                try
                {
                    // Only taking this cross-process mutex sits outside the inner catch, so a
                    // TimeoutException while acquiring it reaches the outer catch and leaves every
                    // task row untouched.
                    using (Mutex instanceMutex = GalleNix.Common.GetGlobalMutex(0))
                    {
                        // Set before any work so WaitForCurrentTaskToComplete and IsBusy see the
                        // task from its start; the inner finally clears it.
                        m_IsBusy = true;
                        DB.SCHEDULED_TASKS schedule = null;
                        try
                        {
                            // Reset so that an early failure does not report the previous task's
                            // type in its alert.
                            m_TaskType = GalleNix.ScheduledTask.Type.None;

                            // Called on every tick. On an initialised service it only refreshes
                            // settings, so configuration changes take effect within about a
                            // minute.
                            if (Initialise())
                            {
                                // Fetch the next pending task to execute
                                schedule = state == null ? DB.SQLCEDatabaseFunctions.GetNextTaskToExecute() : DB.SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.Where(w => w.ID == (long)state).FirstOrDefault();

                                // Null means nothing is due or the requested ID does not exist;
                                // neither case counts as an error.
                                if (schedule != null)
                                {
                                    // Stored in the shared field because
                                    // GenerateAndProcessCommsJob and its workers read the type
                                    // from there, not from a parameter.
                                    m_TaskType = (GalleNix.ScheduledTask.Type)schedule.TYPE;

                                    m_Logger.DebugFormat("Task ID to execute {0} and type is {1}", schedule.ID, Enum.GetName(typeof(GalleNix.ScheduledTask.Type), m_TaskType));

                                    // Throws InvalidLicenseException when no license is found; the
                                    // task body is then skipped and the task is recorded as
                                    // Errors.
                                    CheckLicense();

                                    // Process the task
                                    switch (m_TaskType)
                                    {
                                        case GalleNix.ScheduledTask.Type.BackupDatabase:
                                            BackupDatabase();
                                            break;
                                        // These four types share the worker pipeline; the job
                                        // builder maps each one to its own communications type.
                                        case GalleNix.ScheduledTask.Type.CollectTotals:
                                        case GalleNix.ScheduledTask.Type.CheckCapacity:
                                        case GalleNix.ScheduledTask.Type.DetectScales:
                                        case GalleNix.ScheduledTask.Type.PingScales:
                                            GenerateAndProcessCommsJob();
                                            break;
                                        case GalleNix.ScheduledTask.Type.DeleteAcknowledgedJobs:
                                            JobManager.JobBuilder.DeleteAllAcknowledgedJobs();
                                            break;
                                    }

                                    // Reached only when the task body returns normally. A type
                                    // with no case in the switch does nothing here and is still
                                    // marked Success.
                                    schedule.LAST_RESULT = (int)GalleNix.ScheduledTask.Result.Success;
                                }
                                else
                                {
                                    GalleNix.ILogExtensions.Trace(m_Logger, "There are no tasks to execute at this time");
                                }
                            }

                            // Any run that completes resets the flag, even one with nothing due,
                            // so the next license failure is reported again.
                            previousExceptionWasInvalidLicence = false;
                        }
                        catch (Exception e)
                        {
                            m_Logger.Error(e);
                            // schedule is null when the failure came before or during the lookup,
                            // so there is no task row to mark.
                            if (schedule != null)
                                schedule.LAST_RESULT = (int)GalleNix.ScheduledTask.Result.Errors;

                            // License failures on consecutive ticks are reported once: the first
                            // writes the event log entry and the alert, and later ones only keep
                            // the flag set.
                            if (e is GalleNix.InvalidLicenseException)
                            {
                                if (!previousExceptionWasInvalidLicence)
                                {
                                    this.eventLog_Scheduler.WriteEntry(e.Message, EventLogEntryType.Error);
                                    LogAlert(e, m_TaskType, m_JobId);
                                }

                                previousExceptionWasInvalidLicence = true;
                            }
                            else
                            {
                                this.eventLog_Scheduler.WriteEntry(e.Message, EventLogEntryType.Error);
                                LogAlert(e, m_TaskType, m_JobId);

                                previousExceptionWasInvalidLicence = false;
                            }
                        }
                        finally
                        {
                            // Saves the result even after a failure. An Errors result makes
                            // UpdateTaskState leave the next execution date and time unchanged.
                            if (schedule != null)
                                UpdateTaskState(schedule.ID, (GalleNix.ScheduledTask.Result)schedule.LAST_RESULT, m_JobId);

                            // Cleared in finally, so a failed task cannot leave Uninitialise or a
                            // custom command polling m_IsBusy with no end.
                            m_IsBusy = false;
                            m_TaskType = GalleNix.ScheduledTask.Type.None;

                            // Released before the using block disposes the handle, on the same
                            // thread that acquired it, because Mutex ownership belongs to a
                            // thread.
                            instanceMutex.ReleaseMutex();
                        }
                    }
                }
                catch (System.TimeoutException)
                {
                    if (!m_IsBusy)
                    {
                        m_Logger.Debug("MXBusiness is currently busy, task execution has been delayed");
                    }
                    else
                    {
                        GalleNix.ILogExtensions.Trace(m_Logger, "A previous task execution is currently active, current action delayed.");
                    }

                    // The timer is not left to wait a full minute: its next tick comes after a
                    // random delay below INT_TIMER_INTERVAL, and then the one-minute period
                    // resumes. For example, Next returning 25000 retries after 25 seconds.
                    Random RandomTimeout = new Random();
                    m_Timer.Change(RandomTimeout.Next(INT_TIMER_INTERVAL), INT_TIMER_INTERVAL);
                }
                catch (Exception e)
                {
                    m_Logger.Error(e);
                }
                finally
                {
                    // Released in finally, so an exception cannot make every later tick skip
                    // execution.
                    Monitor.Exit(m_TimerLock);
                }
            }
            else
            {
                m_Logger.Debug("Another function is busy executing the timer event");
            }
        }

        protected override void OnCustomCommand(int Command)
        {
            base.OnCustomCommand(Command);
            try
            {
                // The command number is cast straight to the enum. A value outside the enum
                // matches no case and is only logged.
                GalleNix.MXSchedulerServiceFunctions.CustomCommandEnum CommandEnum = (GalleNix.MXSchedulerServiceFunctions.CustomCommandEnum)Command;
                m_Logger.Info("Custom command executing - " + Enum.GetName(typeof(GalleNix.MXSchedulerServiceFunctions.CustomCommandEnum), CommandEnum));
                // A maxDelay of 0 sets no limit, so a custom command blocks until any running task
                // finishes before touching the timer or the settings.
                WaitForCurrentTaskToComplete(0);

                switch (CommandEnum)
                {
                    case GalleNix.MXSchedulerServiceFunctions.CustomCommandEnum.Initialise:
                    case GalleNix.MXSchedulerServiceFunctions.CustomCommandEnum.ReInitialise:
                        Initialise();
                        break;
                    // Tearing down first forces a full Initialise; Initialise alone on an
                    // initialised service would only refresh settings.
                    case GalleNix.MXSchedulerServiceFunctions.CustomCommandEnum.RefreshSettings:
                        Uninitialise();
                        Initialise();
                        break;
                    case GalleNix.MXSchedulerServiceFunctions.CustomCommandEnum.UnInitialise:
                        Uninitialise();
                        break;
                }
            }
            catch (Exception e)
            {
                m_Logger.Error(e);
            }
        }

        /// <summary>
        /// Runs on a worker thread. BackgroundWorker captures any exception thrown here and passes
        /// it to the completion handler as e.Error, which is how the no-project and
        /// comms-disallowed cases reach the caller.
        /// </summary>
        private void backgroundWorker_JobBuilder_DoWork(object sender, DoWorkEventArgs e)
        {
            // Cleared first, so a failure before BuildJob leaves no job from an earlier run for
            // the processor to pick up.
            m_JobId = null;
            m_PostedJobDetails = null;

            DB.MXDatabase MXBusinessLiteDatabase = null;
            MXTool.Project MXBusinessLiteProject = MXTool.Projects.GetMXBusinessProject();

            // Only enabled scales that have a serial number are contacted; for DetectScales the
            // list also contains scanned devices (see GetNetworkScales).
            List<DB.NetworkScale> ServerScales = GetNetworkScales().Where(i => !String.IsNullOrEmpty(i.SerialNumber) && i.Enabled).ToList();

            if (DB.MXSettings.Comms_AutoDeleteCompleteJobs)
            {
                // Make sure CLOB (PL1) data is always deleted when deleting jobs, otherwise table can grow massively.
                GalleNix.Common.DeleteAllBlobs();
                DB.SQLCEDatabaseFunctions.ClearJobHistory();
            }

            m_Logger.Debug("Getting AllowComms setting");
            bool allowComms = DB.MXSettings.Comms_AllowComms;

            // Checked in this order: missing project, then comms not allowed, then no scales. Only
            // the last case ends without an error, and it also ends without a job.
            if (MXBusinessLiteProject == null)
            {
                m_Logger.Debug("project is null");
                throw new CommunicationsException("A project does not exist");
            }
            else if (!allowComms)
            {
                m_Logger.Debug("AllowComms is false");
                throw new CommunicationsException("Communications is not allowed as a previous scale detection found more scales on the network than are allowed by your license.");
            }
            else if (ServerScales.Count == 0)
            {
                //NB - no exception logged there as a no scale result is ok
                m_Logger.Debug("serverScales count is 0");
            }
            else
            {
                // Each branch hands the builder worker and its event args to BuildJob and copies
                // the posted job's ID into m_JobId. GenerateAndProcessCommsJob checks that ID to
                // decide whether to run the processor.
                switch (m_TaskType)
                {
                    case GalleNix.ScheduledTask.Type.CollectTotals:
                    {
                        // Generate a job to process the read record
                        m_Logger.Debug("Calling JobManager to build the job");
                        m_PostedJobDetails = JobManager.JobBuilder.BuildJob(
                                                    null,
                                                    null,
                                                    JobManager.JobBuilder.CommunicationsTypeEnum.CollectTotals,
                                                    ServerScales,
                                                    this.backgroundWorker_JobBuilder,
                                                    e);
                        m_JobId = m_PostedJobDetails.ID;
                        break;
                    }

                    case GalleNix.ScheduledTask.Type.CheckCapacity:
                    {
                        // Generate a job to process the read record
                        m_Logger.Debug("Calling JobManager to build the job");

                        // The project is opened here so its database can go to the builder, which
                        // builds an UpdateItemCache job limited to the two item model names. The
                        // project is closed again once the job is posted.
                        MXBusinessLiteProject.Open(true);
                        MXBusinessLiteDatabase = MXBusinessLiteProject.Database;

                        List<string> modelNames = new List<string>{"ITEM","ITEM in Band"};

                        m_PostedJobDetails = JobManager.JobBuilder.BuildJob(MXBusinessLiteDatabase,
                                                                            modelNames,
                                                                            JobManager.JobBuilder.CommunicationsTypeEnum.UpdateItemCache,
                                                                            ServerScales,
                                                                            this.backgroundWorker_JobBuilder,
                                                                            e);

                        MXBusinessLiteProject.Close();
                        m_JobId = m_PostedJobDetails.ID;
                        break;
                    }

                    case GalleNix.ScheduledTask.Type.DetectScales:
                    {
                        // Generate a job to get the Scale and Vehicle configuration
                        m_Logger.Debug("Calling JobManager to build the job");
                        m_PostedJobDetails = JobManager.JobBuilder.BuildJob(null,
                                                                            null,
                                                                            JobManager.JobBuilder.CommunicationsTypeEnum.DetectScale,
                                                                            ServerScales,
                                                                            this.backgroundWorker_JobBuilder,
                                                                            e);
                        m_JobId = m_PostedJobDetails.ID;
                        break;
                    }

                    case GalleNix.ScheduledTask.Type.PingScales:
                    {
                        // Generate a job to get the Scale and Vehicle configuration
                        m_Logger.Debug("Calling JobManager to build the job");
                        m_PostedJobDetails = JobManager.JobBuilder.BuildJob(null,
                                                                            null,
                                                                            JobManager.JobBuilder.CommunicationsTypeEnum.PingScales,
                                                                            ServerScales,
                                                                            this.backgroundWorker_JobBuilder,
                                                                            e);
                        m_JobId = m_PostedJobDetails.ID;
                        break;
                    }

                    case GalleNix.ScheduledTask.Type.SendChanges:
                    {
                        // Generate a job sending every table's changes to the scales
                        MXBusinessLiteProject.Open(true);
                        MXBusinessLiteDatabase = MXBusinessLiteProject.Database;
                        // Table names come from the table collection of the database loaded by
                        // Open(true).
                        List<string> tableNames = MXBusinessLiteDatabase.Tables.Cast<DataTable>().Select(t => t.TableName).ToList();
                        m_PostedJobDetails = JobManager.JobBuilder.BuildJob(MXBusinessLiteDatabase, tableNames, JobManager.JobBuilder.CommunicationsTypeEnum.SendChanges, ServerScales, this.backgroundWorker_JobBuilder, e);
                        MXBusinessLiteProject.Close();
                        m_JobId = m_PostedJobDetails.ID;
                        break;
                    }

                    default:
                        // A type with no comms mapping, such as BackupDatabase passed through
                        // ExecuteSpecificTask, fails here and arrives in the completion handler as
                        // e.Error.
                        throw new ApplicationException("Attempting to generate a job for an unhandled task type - " + m_TaskType);
                }
            }
        }

        /// <summary>
        /// Turns the builder's outcome into shared state. m_JobId stays set only when there was no
        /// error and the result is either absent or Generated. Clearing m_BackgroundWorkerBusy in
        /// finally releases the spinning caller.
        /// </summary>
        private void backgroundWorker_JobBuilder_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            try
            {
                if (e.Error != null)
                {
                    m_JobId = null;
                    m_PostedJobDetails = null;

                    // A TimeoutException, such as GetScannedScales raises while a scan is busy, is
                    // not treated as a failure: lastJobstate keeps ProcessedOk and no alert is
                    // logged.
                    if (e.Error.GetType() != typeof(System.TimeoutException))
                    {
                        m_Logger.Error("An error occurred generating batches");
                        m_Logger.Error(e.Error);
                        LogAlert(e.Error, m_TaskType, m_JobId);
                        // ProcessedError, together with the null job ID, makes
                        // GenerateAndProcessCommsJob throw CommunicationsException, so the timer
                        // records the task as Errors.
                        lastJobstate = JobManager.JobProcessor.JobStateEnum.ProcessedError;
                    }
                    else
                    {
                        m_JobId = null;
                        m_PostedJobDetails = null;
                        m_Logger.Debug(e.Error.Message);
                    }
                }
                else if (e.Result != null)
                {
                    m_Logger.Debug("Job generated result = " + e.Result);
                    // Any other JobGenerationEnum value means no job was posted, so the processor
                    // is skipped.
                    if ((JobManager.JobBuilder.JobGenerationEnum)e.Result == JobManager.JobBuilder.JobGenerationEnum.Generated)
                    {
                        m_Logger.Debug("Job generated");
                    }
                    else
                    {
                        m_JobId = null;
                        m_PostedJobDetails = null;
                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
            finally
            {
                m_BackgroundWorkerBusy = false;
            }
        }

        private void backgroundWorker_JobProcessor_DoWork(object sender, DoWorkEventArgs e)
        {
            BackgroundWorker bw = (BackgroundWorker)sender;
            // m_JobId must have a value here; GenerateAndProcessCommsJob starts this worker only
            // after checking that it does.
            JobManager.JobProcessor.ProcessJob(m_JobId.Value, bw, e, null, null, null, null);
        }

        /// <summary>
        /// e.Result must be a JobStateEnum; it becomes lastJobstate. Post-processing by task type
        /// runs only for finished jobs (ProcessedOk or ProcessedError). Other states, Cancelled
        /// included, need nothing further.
        /// </summary>
        private void backgroundWorker_JobProcessor_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            try
            {
                if (e.Error != null)
                {
                    m_Logger.Error("An error occurred processing batches");
                    m_Logger.Error(e.Error);
                    LogAlert(e.Error, m_TaskType, m_JobId);
                    lastJobstate = JobManager.JobProcessor.JobStateEnum.ProcessedError;
                    m_PostedJobDetails = null;
                    m_JobId = null;
                }
                else
                {
                    lastJobstate = (JobManager.JobProcessor.JobStateEnum)e.Result;

                    switch (lastJobstate)
                    {
                        case JobManager.JobProcessor.JobStateEnum.Unprocessed:
                            break;
                        case JobManager.JobProcessor.JobStateEnum.Processing:
                            break;
                        case JobManager.JobProcessor.JobStateEnum.ProcessedError:
                        case JobManager.JobProcessor.JobStateEnum.ProcessedOk:

                            // CheckCapacity and SendChanges need no follow-up. CollectTotals
                            // imports the collected totals, DetectScales validates the detected
                            // capacity, and PingScales deletes leftover CLOB files.
                            switch (m_TaskType)
                            {
                                case GalleNix.ScheduledTask.Type.CheckCapacity:
                                case GalleNix.ScheduledTask.Type.SendChanges:
                                    break;
                                case GalleNix.ScheduledTask.Type.CollectTotals:
                                    ProcessCollectTotalsJob(lastJobstate, m_JobId.Value);
                                    break;
                                case GalleNix.ScheduledTask.Type.DetectScales:
                                    JobManager.JobProcessor.CheckCapacityIsValid(m_JobId.Value);
                                    break;
                                case GalleNix.ScheduledTask.Type.PingScales:
                                    CleanupPingScales(m_JobId.Value);
                                    break;
                                default:
                                    // Thrown inside the try, so it is only logged, and
                                    // lastJobstate keeps the processor's state.
                                    throw new ApplicationException("Attempting to process job results for an unhandled task type - " + m_TaskType);
                            }
                            break;
                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
            finally
            {
                // Shared job state is reset on every path. The busy flag is cleared last, so the
                // waiting caller resumes only after m_JobId and m_PostedJobDetails are cleared.
                m_JobId = null;
                m_PostedJobDetails = null;
                m_BackgroundWorkerBusy = false;                
            }
        }

        /// <summary>
        /// Returns whether the service is initialised after the call. The first successful call
        /// loads database settings, admin rights, the connection configuration, the logging level,
        /// translations and the timer; later calls only refresh settings. Success needs an existing
        /// project, so until one exists each call fails without an error and leaves no timer.
        /// </summary>
        private bool Initialise()
        {
            // Check that we are not already initialising
            if (Monitor.TryEnter(m_InitialiseLock, 0))
            {
                try
                {
                    if (!m_Initialised)
                    {
                        try
                        {
                            DB.Common.Init();
                            m_Logger.Debug("Initialising...");
                            DB.MXSettings.RefreshSettings();

                            m_Logger.Debug("Getting admin user");
                            // The service acts with the admin user's rights, loaded before any
                            // task runs.
                            DB.USER AdminUser = DB.SQLCEDatabaseFunctions.DB1Context.USERs.Where(i => i.ID == "admin").FirstOrDefault();
                            DB.LoggedInUserRights.Init(AdminUser);

                            MXTool.Project project;
                            project = MXTool.Projects.GetMXBusinessProject();

                            // Without a project nothing more is loaded and m_Initialised stays
                            // false, so the finally block tears the database state down again.
                            if (project != null)
                            {
                                DB.SQLCEDatabaseFunctions.LoadConnectionConfiguration();

                                m_Logger.Debug("  Setting logging level");
                                GalleNix.Common.Log4NetLoggingLevelEnum level = (GalleNix.Common.Log4NetLoggingLevelEnum)DB.MXSettings.App_LoggingLevel;
                                GalleNix.Common.SetLoggingLevel(level);

                                InitialiseAssemblies();

                                m_Logger.Debug("Timer interval set to " + INT_TIMER_INTERVAL + " milliseconds");
                                // Created last, after settings and translations, so the first
                                // tick, one interval from now, finds everything loaded.
                                m_Timer = new System.Threading.Timer(OnTimedEvent, null, INT_TIMER_INTERVAL, INT_TIMER_INTERVAL);

                                m_Logger.Debug("Initialisation complete");
                                m_Initialised = true;
                            }
                            else
                            {
                                m_Logger.Debug("There is currently no MXBusiness project, initialisation cancelled.");
                            }
                        }
                        catch (System.Data.EntityException ex)
                        {
                            m_Initialised = false;
                            m_Logger.Error("It looks like the database is offline error: " + ex.Message);
                            // Logging returns to Error level here, the same level ConfigureLogger
                            // starts with.
                            GalleNix.Common.SetLoggingLevel(GalleNix.Common.Log4NetLoggingLevelEnum.Error);
                        }
                        catch (Database.IncompatibleDatabaseSchemaException ex)
                        {
                            m_Initialised = false;
                            m_Logger.Error("Service cannot be started because - " + ex.Message);
                        }
                        catch (Exception ex)
                        {
                            m_Initialised = false;
                            m_Logger.Error(ex);
                        }
                        finally
                        {
                            // Every path that ends uninitialised, the no-project case included,
                            // destroys the partly opened database state, so the next attempt
                            // starts from scratch.
                            if (!m_Initialised)
                                DB.SQLCEDatabaseFunctions.Destroy();
                        }
                    }
                    else
                    {
                        // An initialised service only reloads settings; a failure there clears
                        // m_Initialised, and that is what this method then returns.
                        RefreshSettings();
                    }
                }
                finally
                {
                    Monitor.Exit(m_InitialiseLock);
                }
            }
            else
            {
                m_Logger.Debug("Initialisation cancelled as another thread has already called it");
            }

            // Read after the lock is released: a caller turned away by TryEnter gets the current
            // value, which may change once the other thread finishes.
            return m_Initialised;
        }

        /// <summary>
        /// Reloads the settings, the translations if the language changed, and the logging level.
        /// Any failure marks the service uninitialised.
        /// </summary>
        private void RefreshSettings()
        {
            try
            {
                if (m_Initialised)
                {
                    DB.MXSettings.RefreshSettings();
                    InitialiseAssemblies();
                    GalleNix.Common.SetLoggingLevel((GalleNix.Common.Log4NetLoggingLevelEnum)DB.MXSettings.App_LoggingLevel);
                }
                else
                {
                    m_Logger.Debug("Service not initialised, refresh settings command ignored");
                }
            }
            catch (Exception e)
            {
                m_Logger.Error(e);
                m_Initialised = false;
            }
        }

        /// <summary>
        /// Does nothing unless the service is initialised. It waits up to 120 seconds for a running
        /// task; if that wait times out, the catch logs it and the timer and database are left as
        /// they were, so the service stays initialised.
        /// </summary>
        private void Uninitialise()
        {
            m_Logger.Debug("UnInitialising...");
            if (m_Initialised)
            {
                try
                {
                    WaitForCurrentTaskToComplete();

                    //Now stop the timing
                    m_Timer.Dispose();

                    // Runs after the timer is disposed, so no further ticks are scheduled while
                    // the database state is destroyed.
                    DB.SQLCEDatabaseFunctions.Destroy();
                    m_IsBusy = false;
                    m_TaskType = GalleNix.ScheduledTask.Type.None;
                    m_Initialised = false;

                    m_Logger.Debug("Uninitialisation complete, service is now in a waiting state until MXBuisiness starts up again...");
                }
                catch (Exception e)
                {
                    m_Logger.Error(e);
                }
            }
        }

        /// <summary>
        /// Hosts IPCServer over BasicHttpBinding at an address that includes this instance's long
        /// name. The send and receive timeouts are set to eight hours.
        /// </summary>
        private void InitialiseIPCServer()
        {
            // Inter-process communication services hosted in the scheduling application.

            string address = String.Format("http://localhost:8731/MXScheduler/{0}", GalleNix.IniFile.GetLongInstanceName());

            ServiceHost host = new ServiceHost(typeof(IPCServer));

            BasicHttpBinding binding = new BasicHttpBinding();
            binding.SendTimeout = new System.TimeSpan(8, 0, 0);
            binding.ReceiveTimeout = new System.TimeSpan(8, 0, 0);

            host.AddServiceEndpoint(typeof(GalleNix.IMXSchedulerIPC), binding, address);
            host.Open();
        }

        /// <summary>
        /// Static; called from Initialise and RefreshSettings. Translations load from the Language
        /// folder next to the assembly, and the database layer and driver adapter are reinitialised
        /// each time the language changes; nothing happens when it has not.
        /// </summary>
        private static void InitialiseAssemblies()
        {
            if (m_CurrentLanguage != DB.MXSettings.Int_Language_UI)
            {
                m_CurrentLanguage = DB.MXSettings.Int_Language_UI;

                Translate.Initialise(Path.Combine(m_ApplicationLocation, "Language"), m_CurrentLanguage);

                m_Logger.Debug("Initialising Database");
                DB.Common.Init();
                m_Logger.Debug("Initialising DriverAdapter");
                Driver_Adapter.Driver.Init();
            }
        }

        /// <summary>
        /// Polls m_IsBusy once a second without stopping the task. With the default maxDelay of 120
        /// the TimeoutException comes after 121 checks, about two minutes, because the counter must
        /// exceed the limit. A maxDelay of 0 waits with no limit.
        /// </summary>
        private static void WaitForCurrentTaskToComplete(int maxDelay = 120)
        {
            m_Logger.Debug("Checking if there is a task running");
            if (m_IsBusy)
            {
                m_Logger.DebugFormat("The service is currently busy, waiting for it to finish processing the task{0} before stopping", Enum.GetName(typeof(GalleNix.ScheduledTask.Type), m_TaskType));
                int Counter = 0;
                // Wait until you have processed the current item before you close the file
                while (m_IsBusy)
                {
                    Thread.Sleep(1000);
                    Counter++;
                    if (maxDelay != 0)
                    {
                        if (Counter > maxDelay)
                        {
                            throw new System.TimeoutException(String.Format("Processing the current task is taking longer than the requested wait period of {0} seconds", maxDelay));
                        }
                    }
                }

                m_Logger.Debug("Task processing complete");
            }
            else
            {
                m_Logger.Debug("No is task running");
            }
        }

        /// <summary>
        /// Runs one comms task at once, under the same process lock and global mutex as the timer,
        /// and touches no SCHEDULED_TASKS row. It does not call Initialise. It returns null when
        /// another run holds the lock or mutex, true when the last job ended ProcessedOk, and false
        /// otherwise.
        /// </summary>
        protected internal static bool? ExecuteSpecificTask(GalleNix.ScheduledTask.Type taskType)
        {
            if (Monitor.TryEnter(m_TimerLock, 0))
            {
                try
                {
                    using (Mutex instanceMutex = GalleNix.Common.GetGlobalMutex(0))
                    {
                        m_IsBusy = true;
                        // Set before the job because the builder and both completion handlers read
                        // the type from this shared field.
                        m_TaskType = taskType;

                        try
                        {
                            CheckLicense();
                            // The method is static, so it reaches the running service object
                            // through Instance.
                            Instance.GenerateAndProcessCommsJob();
                        }
                        finally
                        {
                            m_IsBusy = false;
                            m_TaskType = GalleNix.ScheduledTask.Type.None;

                            instanceMutex.ReleaseMutex();
                        }
                    }
                }
                catch (System.TimeoutException ex)
                {
                    // MXBusiness holds the global mutex: busy, as below, and nothing was sent.
                    m_Logger.Debug(ex);
                    return null;
                }
                catch (Exception e)
                {
                    // Other failures are only logged, and the method then compares lastJobstate. A
                    // failed build has set it to ProcessedError; a license failure, which comes
                    // before the job starts, leaves it at its earlier value.
                    m_Logger.Error(e);
                }
                finally
                {
                    Monitor.Exit(m_TimerLock);
                }
            }
            else
            {
                m_Logger.Debug("Another function is busy executing the timer event");
                return null;
            }

            return lastJobstate == JobManager.JobProcessor.JobStateEnum.ProcessedOk;
        }

        /// <summary>
        /// Looks up the task row by ID in DB1Context, sets its result, next due time, job ID and
        /// last run time, and saves. Any failure, including a missing row, is only logged.
        /// </summary>
        protected static void UpdateTaskState(long taskId, GalleNix.ScheduledTask.Result taskState, System.Nullable<long> jobId)
        {
            try
            {
                m_Logger.Debug("Task execution done, updating TASK data in database");
                DB.ZALVIRIOEntities db1 = DB.SQLCEDatabaseFunctions.DB1Context;
                DB.SCHEDULED_TASKS schedule = db1.SCHEDULED_TASKS.Where(w => w.ID == taskId).FirstOrDefault();
                GalleNix.ScheduledTask.Interval interval = (GalleNix.ScheduledTask.Interval)schedule.INTERVAL;

                if (taskState == GalleNix.ScheduledTask.Result.Success)
                {
                    DateTime newDateTime = System.DateTime.Now;
                    // Only the four listed intervals move the next run; any other interval leaves
                    // NEXT_EXECUTION_DATE and NEXT_EXECUTION_TIME unchanged.
                    switch (interval)
                    {
                        case GalleNix.ScheduledTask.Interval.Daily:
                            // Daily moves only the date, to tomorrow, and keeps the stored time of
                            // day: a task due at 02:00 that ran at 02:00:40 is next due tomorrow
                            // at 02:00.
                            schedule.NEXT_EXECUTION_DATE = System.DateTime.Now.Date.AddDays(1);
                            break;
                        case GalleNix.ScheduledTask.Interval.Hourly:
                            // Sub-daily intervals count from now, not from the scheduled time, and
                            // split the result into a date and a time: an Hourly run at 23:40
                            // gives tomorrow's date and 00:40.
                            newDateTime = newDateTime.AddHours(1);
                            schedule.NEXT_EXECUTION_DATE = newDateTime.Date;
                            schedule.NEXT_EXECUTION_TIME = newDateTime.TimeOfDay;
                            break;
                        case GalleNix.ScheduledTask.Interval.Minutes30:
                            newDateTime = newDateTime.AddMinutes(30);
                            schedule.NEXT_EXECUTION_DATE = newDateTime.Date;
                            schedule.NEXT_EXECUTION_TIME = newDateTime.TimeOfDay;
                            break;
                        case GalleNix.ScheduledTask.Interval.Minutes15:
                            newDateTime = newDateTime.AddMinutes(15);
                            schedule.NEXT_EXECUTION_DATE = newDateTime.Date;
                            schedule.NEXT_EXECUTION_TIME = newDateTime.TimeOfDay;
                            break;
                    }
                    schedule.LAST_RESULT = (int)GalleNix.ScheduledTask.Result.Success;
                    m_Logger.DebugFormat("NEXT_EXECUTION_DATE for task {0} set to {1}", schedule.ID, schedule.NEXT_EXECUTION_DATE.Date);
                    m_Logger.DebugFormat("NEXT_EXECUTION_TIME for task {0} set to {1}", schedule.ID, schedule.NEXT_EXECUTION_TIME);
                }
                else
                {
                    m_Logger.Debug("Task errored!");
                    schedule.LAST_RESULT = (int)GalleNix.ScheduledTask.Result.Errors;
                }

                // Written for both outcomes, so LAST_OCCURRED records the latest attempt whether
                // it succeeded or not.
                schedule.JOB_ID = jobId;
                schedule.LAST_OCCURRED = DateTime.Now;
                m_Logger.Debug("Setting last occurred task date time to " + schedule.LAST_OCCURRED);
                DB.SQLCEDatabaseFunctions.DB1Context.SaveChanges();
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
        }
        
        /// <summary>
        /// Exports the project to a timestamped .mxb file in the configured backup folder, creating
        /// the folder if needed, then keeps only the 30 newest backups. Every failure reaches the
        /// caller as BackupException, which LogAlert files as a General alert.
        /// </summary>
        protected static void BackupDatabase()
        {
            MXTool.Project MXBusinessLiteProject = null;

            try
            {
                string folder = DB.MXSettings.App_AutoBackupLocation;

                // The timestamp in the name keeps backups apart, and the name matches the file
                // pattern used for pruning below.
                string filePath = System.IO.Path.Combine(folder, String.Format("MXBusiness {0:yyy-MM-dd HH-mm-ss}.mxb", DateTime.Now));
                if (!Directory.Exists(folder))
                {
                    Directory.CreateDirectory(folder);
                }
                // Checked again after the create call; if the folder is still not there, a
                // BackupException names it.
                if (Directory.Exists(folder))
                {
                    m_Logger.Debug("Getting MXBusiness project");
                    MXBusinessLiteProject = MXTool.Projects.GetMXBusinessProject();

                    // Without a project nothing is exported, but old backups are still pruned.
                    if (MXBusinessLiteProject != null)
                    {
                        m_Logger.Debug("Backing up project");
                        MXBusinessLiteProject.Export(filePath, false, true, false);
                    }

                    // Delete old files
                    DirectoryInfo di = new DirectoryInfo(folder);
                    // Sorted newest first by creation time, with the first 30 skipped: out of 35
                    // matching files the 5 oldest are deleted, and with 30 or fewer none are.
                    FileInfo[] oldfiles = di.GetFiles("MXBusiness *.mxb").OrderByDescending(p => p.CreationTime).Skip(30).ToArray();

                    foreach (FileInfo file in oldfiles)
                    {
                        m_Logger.Info("Deleting old backup file " + file.Name);
                        file.Delete();
                    }

                }
                else
                {
                    throw new BackupException("The configured backup location does not exist " + folder);
                }
            }
            catch (BackupException)
            {
                // Rethrown as it is, so the general catch below does not wrap it a second time.
                throw;
            }
            catch (Exception e)
            {
                throw new BackupException("There was a problem when backing up the database", e);
            }
            finally
            {
                // Closed whether or not the export succeeded.
                if (MXBusinessLiteProject != null)
                {
                    MXBusinessLiteProject.Close();
                    MXBusinessLiteProject = null;
                }
            }
        }

        /// <summary>
        /// Runs the two workers one after the other and blocks the calling thread until each
        /// finishes, so the caller sees the whole comms task as one synchronous step. Any failure
        /// reaches the caller as CommunicationsException.
        /// </summary>
        protected void GenerateAndProcessCommsJob()
        {
            try
            {
                m_Logger.Debug("Starting job building");
                m_BackgroundWorkerBusy = true;                    
                // Preset to ProcessedOk, so a run in which the builder posts no job without an
                // error, for example with zero scales, counts as success.
                lastJobstate = JobManager.JobProcessor.JobStateEnum.ProcessedOk;

                backgroundWorker_JobBuilder.RunWorkerAsync();

                // This thread has no synchronization context, so BackgroundWorker raises
                // RunWorkerCompleted on a pool thread, and the handler can clear the flag while
                // this loop spins. Sleep(1) yields between checks.
                while (m_BackgroundWorkerBusy)
                {
                    Thread.Sleep(1);
                }

                // Check if a job was successfully generated
                if (m_JobId != null)
                {
                    // A job ID left in place by the builder's completion handler means a job was
                    // posted and can be processed.
                    m_Logger.Debug("Starting job processing");
                    m_BackgroundWorkerBusy = true;
                    backgroundWorker_JobProcessor.RunWorkerAsync();
                    while (m_BackgroundWorkerBusy)
                    {
                        Thread.Sleep(1);
                    }
                }
                else if (lastJobstate == JobManager.JobProcessor.JobStateEnum.ProcessedError)
                {
                    // The job builder failed: the task ends in error and not as done.
                    throw new CommunicationsException("A communications job could not be generated");
                }
            }
            catch (CommunicationsException)
            {
                // Already the right type, so it is rethrown rather than wrapped by the general
                // catch.
                throw;
            }
            catch (Exception e)
            {
                throw new CommunicationsException("There was a problem when generating and processing a communications job", e);
            }
        }

        /// <summary>
        /// Imports the totals of a finished CollectTotals job in two steps: first to files under
        /// the project's Data\Totals folder, then from the project's unprocessed totals files into
        /// the database of its first design. Errors are logged, not thrown. An alert is logged
        /// whenever the job state was anything other than ProcessedOk.
        /// </summary>
        private static void ProcessCollectTotalsJob(JobManager.JobProcessor.JobStateEnum jobstate, long jobId)
        {
            MXTool.Project MXBusinessLiteProject = null;
            
            try
            {
                m_Logger.Debug("Getting MXBusiness project");
                MXBusinessLiteProject = MXTool.Projects.GetMXBusinessProject();

                if (MXBusinessLiteProject != null)
                {
                    DB.MXDatabase db = null;
                    try
                    {
                        // This method opens the project itself
                        JobManager.JobProcessor.ImportTotalsToDisk(jobId, MXBusinessLiteProject.Location + "\\Data\\Totals");

                        MXBusinessLiteProject.Open(true);

                        // Totals go into the database of the first design; a project with no
                        // designs throws here, and the error is only logged.
                        db = MXBusinessLiteProject.DatabaseDesigns[0].Database;

                        JobManager.JobProcessor.ImportTotals(MXBusinessLiteProject.GetUnprocessedTotalsFiles(), db, false);
                    }
                    catch (Exception e)
                    {                        
                        m_Logger.Error("Exception when attempting to Open the project!", e);
                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
            finally
            {
                try
                {
                    if (MXBusinessLiteProject != null)
                    {
                        m_Logger.Debug("Closing project");
                        MXBusinessLiteProject.Close();
                    }

                    // Reached even when the import failed: a job in any state other than
                    // ProcessedOk produces a Communications alert carrying the job ID.
                    switch (jobstate)
                    {
                        case JobManager.JobProcessor.JobStateEnum.Unprocessed:
                        case JobManager.JobProcessor.JobStateEnum.Processing:
                        case JobManager.JobProcessor.JobStateEnum.ProcessedError:
                        case JobManager.JobProcessor.JobStateEnum.Cancelled:
                            LogAlert(new CommunicationsException("A communications error occurred whilst collecting totals"), m_TaskType, jobId);
                            break;
                        case JobManager.JobProcessor.JobStateEnum.ProcessedOk:
                            break;
                    }
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                }
            }
        }

        /// <summary>
        /// For every batch of the given job, reads the PING1 instruction's response and deletes
        /// each file named by a CLOB field, if the file still exists.
        /// </summary>
        private static void CleanupPingScales(long jobId) 
        {
            // The comms entities context exists only for this call and is disposed when the loop
            // ends.
            using (JobManager.DB.MXBCommsEntities comms = new JobManager.DB.MXBCommsEntities(Database.SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                // Select the batches that are created by this TaskType
                List<JobManager.DB.BATCH> batches = comms.BATCHes.Where(w => w.JOB.ID == jobId).ToList<JobManager.DB.BATCH>();

                foreach (JobManager.DB.BATCH batch in batches)
                {
                    GalleNix.ILogExtensions.Trace(m_Logger, "Processing batch " + batch.ID);

                    var BatchID = batch.ID;
                    JobManager.DB.INSTRUCTION instruction = comms.INSTRUCTIONs.Where(w => w.BATCH.ID == BatchID && w.TABLE_SHORTNAME == "PING1").FirstOrDefault();

                    // The instruction's response is deserialized into a Driver_Adapter.Response,
                    // whose records and payload fields are then walked.
                    Driver_Adapter.Response response = (Driver_Adapter.Response)GalleNix.Common.DeserializeObject(JobManager.Common.readResponse(instruction, true));
                    
                    foreach (Driver_Adapter.ResponseRecord r in response.Records)
                    {
                        foreach (Driver_Adapter.ResponseField f in r.PayloadFields)
                        {
                            //Remove clob files from ping messages - something odd called PC1_Clob_e.xml seem to get left in the working folder.
                            if (f.Name == "CLOB" )
                            {
                                if (File.Exists(f.Value))
                                {
                                    File.Delete(f.Value);
                                }
                            }                        
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Records an exception as a database alert. The exception is first serialized to a
        /// temporary file, which AddAlert takes by reference and which is deleted afterwards. The
        /// alert type follows the exception's exact runtime type, so subclasses of the three listed
        /// exceptions are filed as General. Failures are only logged, so callers inside catch
        /// blocks get no second exception from here.
        /// </summary>
        protected static void LogAlert(Exception e, GalleNix.ScheduledTask.Type taskType, System.Nullable<long> jobId)
        {
            m_Logger.Debug("Logging alert");

            Object data = e;
            string alertDataFileName = null;
            string message = e.Message;

            try
            {
                m_Logger.Debug("Saving exception to file");
                alertDataFileName = GalleNix.Common.SaveObjectToBinaryFile(GalleNix.Common.GetTempFileName(), ref data);

                DB.MXAlert.AlertTypeEnum alertType;
                if (e.GetType() == typeof(BackupException))
                {
                    m_Logger.Debug("A backup exception occurred");
                    alertType = DB.MXAlert.AlertTypeEnum.General;
                }
                else if (e.GetType() == typeof(CommunicationsException))
                {
                    m_Logger.Debug("There was a problem performing communications");
                    alertType = DB.MXAlert.AlertTypeEnum.Communications;
                }
                else if (e.GetType() == typeof(GalleNix.InvalidLicenseException))
                {
                    m_Logger.Debug("There was a problem with the license");
                    alertType = DB.MXAlert.AlertTypeEnum.InvalidLicense;
                }
                else
                {
                    m_Logger.Debug("We have a general exception");
                    alertType = DB.MXAlert.AlertTypeEnum.General;
                }

                m_Logger.Debug("Attempting to create a new MXAlert object");
                DB.MXAlert Alert = new DB.MXAlert("Scheduler",
                                                    alertType,
                                                    message,
                                                    taskType,
                                                    jobId);

                m_Logger.Debug("Attempting to send the Alert to the database");
                DB.SQLCEDatabaseFunctions.AddAlert(Alert, ref alertDataFileName);

                File.Delete(alertDataFileName);

                m_Logger.Debug("Alert logged");
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
        }

        /// <summary>
        /// Tries three license checks from most to least senior and stops at the first one that
        /// leaves GlobalLicenseDetails.LicenseType other than Unlicensed. Only when all three fail
        /// does it throw InvalidLicenseException.
        /// </summary>
        protected static void CheckLicense()
        {
            // Check if the user has valid license, in order of seniority
            m_Logger.Debug("Checking for MXBusiness Pro license");
            GalleNix.License.CheckLicense2(false, Convert.ToInt32("47"), GalleNix.License.COMPONENT_GENERIC_STR, true);
            if (GalleNix.GlobalLicenseDetails.LicenseType == GalleNix.LicenseTypeEnum.Unlicensed)
            {
                m_Logger.Debug("Checking for MXBusiness license");
                GalleNix.License.CheckLicense2(false, Convert.ToInt32("41"), GalleNix.License.COMPONENT_GENERIC_STR, true);
                if (GalleNix.GlobalLicenseDetails.LicenseType == GalleNix.LicenseTypeEnum.Unlicensed)
                {
                    m_Logger.Debug("Checking for MXBusiness Lite license");
                    GalleNix.License.CheckLicense2(false, Convert.ToInt32("46"), GalleNix.License.COMPONENT_GENERIC_STR, true);

                    if (GalleNix.GlobalLicenseDetails.LicenseType == GalleNix.LicenseTypeEnum.Unlicensed)
                    {
                        m_Logger.Debug("No license found");
                        throw new GalleNix.InvalidLicenseException();
                    }
                }
            }
            m_Logger.Debug("User has a valid MXBusiness license");
        }

        protected void ConfigureWindowsEventLog()
        {
            // Create the source, if it does not already exist.
            if (!EventLog.SourceExists(STR_SCHEDULER_EVENT_SOURCE))
            {
                //An event log source should not be created and immediately used.
                //There is a latency time to enable the source, it should be created
                //prior to executing the application that uses the source.
                EventLog.CreateEventSource(STR_SCHEDULER_EVENT_SOURCE, STR_MXLOG_EVENT_LOG);
            }

            // Source and log are set on the component created in InitializeComponent, so later
            // WriteEntry calls go to the scheduler's own log.
            this.eventLog_Scheduler.Source = STR_SCHEDULER_EVENT_SOURCE;
            this.eventLog_Scheduler.Log = STR_MXLOG_EVENT_LOG;
        }

        private void eventLog_Scheduler_EntryWritten(object sender, EntryWrittenEventArgs e)
        {
            // Copies the details of each written entry into the debug log.
            m_Logger.Debug("Entry written to Windows Event Log - ");
            m_Logger.Debug("        Category: " + e.Entry.Category);
            m_Logger.Debug("  CategoryNumber: " + e.Entry.CategoryNumber);
            m_Logger.Debug("      InstanceId: " + e.Entry.InstanceId);
            m_Logger.Debug("     MachineName: " + e.Entry.MachineName);
            m_Logger.Debug("         Message: " + e.Entry.Message);
            m_Logger.Debug("        UserName: " + e.Entry.UserName);
        }

        /// <summary>
        /// Loads log4net settings from MXS_Log4NetConfig.xml in the application data folder and
        /// starts at Error level until Initialise applies the configured level. The logger is
        /// fetched again afterwards. A failure is written to the Windows event log, which
        /// ConfigureWindowsEventLog has set up just before.
        /// </summary>
        protected void ConfigureLogger()
        {
            try
            {
                string sConfigFile = string.Format("{0}\\MXS_Log4NetConfig.xml", GalleNix.IniFile.GetAppDataFolder());

                log4net.Config.XmlConfigurator.Configure(new FileInfo(sConfigFile));
                GalleNix.Common.SetLoggingLevel(GalleNix.Common.Log4NetLoggingLevelEnum.Error);
                m_Logger = log4net.LogManager.GetLogger(typeof(MXSchedulerService));
            }
            catch (Exception e)
            {
                eventLog_Scheduler.WriteEntry("Logging failed to initialise. " + e.Message, EventLogEntryType.Error);
            }
        }

        private static List<DB.NetworkScale> GetNetworkScales()
        {
            m_Logger.Debug("Getting network scales");

            // Only get what should be the definitive list of networked scales

            List<DB.NetworkScale> serverScales = DB.SQLCEDatabaseFunctions.GetNetworkScales(true, m_TaskType == GalleNix.ScheduledTask.Type.CollectTotals, false, false);
            if (m_TaskType == GalleNix.ScheduledTask.Type.DetectScales)
            {
                GetScannedScales(ref serverScales);
            }

            m_Logger.DebugFormat("There are {0} to communicate to", serverScales.Count);

            return serverScales;
        }

        /// <summary>
        /// Adds a new NetworkScale for each scanned asset whose address and port match no listed
        /// scale, and leaves matching entries as they are. A scan TimeoutException is rethrown with
        /// a busy message; the builder's completion handler treats it as a delay, not an error.
        /// </summary>
        private static void GetScannedScales(ref List<DB.NetworkScale> serverScales)
        {
            try
            {
                List<Asset_Scanner.Asset> assets = AssetScannerInterface.StartScanning();

                foreach (Asset_Scanner.Asset asset in assets)
                {
                    var activeIPAddress = asset.ActiveIPAddress;
                    var hostPort        = asset.HostPort;
                    DB.NetworkScale networkScale = serverScales.Where(w => w.ScaleAddress == activeIPAddress && w.ScalePort == hostPort).FirstOrDefault();

                    if (networkScale == null)
                    {
                        m_Logger.DebugFormat("This is a new scale ({0}), adding it to the list of scales to be detected.", asset.ActiveIPAddress);
                        DB.NetworkScale newScale = new DB.NetworkScale();
                        newScale.NetworkType = asset.Type + " Series";
                        newScale.NetworkVersion = asset.Version;
                        newScale.ScaleAddress = activeIPAddress;
                        newScale.ScalePort = hostPort;
                        serverScales.Add(newScale);
                        m_Logger.Debug(newScale.ToString());
                    }
                    else
                    {
                        m_Logger.DebugFormat("This scale already exists ({0})", asset.ActiveIPAddress);
                    }
                }
            }
            catch (System.TimeoutException te)
            {
                throw new System.TimeoutException("MXBusiness is currently busy scanning", te);
            }
        }

        #region Public
        #region Properties
        protected internal static GalleNix.IsBusy IsBusy
        {
            get
            {
                // A new snapshot pairing the busy flag with the current task type; the values can
                // change right after it is taken.
                return new GalleNix.IsBusy(m_IsBusy, m_TaskType);
            }
        }

        /// <summary>
        /// Set by the constructor so static callers can reach the service object; Dispose clears
        /// it.
        /// </summary>
        protected internal static MXSchedulerService Instance
        {
            get;
            set;
        }
        #endregion

        #region Methods
        #endregion
        #endregion

        /// <summary>
        /// Releases the components container and the timer, then clears Instance; if Instance
        /// points at a different service object, that object is disposed too. The identity check
        /// keeps this object from disposing itself a second time.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }

                if (m_Timer != null)
                {
                    m_Timer.Dispose();
                    m_Timer = null;
                }

                if (Instance != null)
                {
                    MXSchedulerService instance = Instance;
                    Instance = null;
                    if (instance != this)
                        instance.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates the event log component and both BackgroundWorkers, wires their DoWork and
        /// RunWorkerCompleted handlers, and sets the flags that deliver power, session-change and
        /// shutdown notifications to the service. BeginInit and EndInit bracket the event log
        /// setup. The constructor runs this before anything else touches eventLog_Scheduler or the
        /// workers.
        /// </summary>
        private void InitializeComponent()
        {
            this.eventLog_Scheduler = new System.Diagnostics.EventLog();
            this.backgroundWorker_JobBuilder = new System.ComponentModel.BackgroundWorker();
            this.backgroundWorker_JobProcessor = new System.ComponentModel.BackgroundWorker();
            ((System.ComponentModel.ISupportInitialize)(this.eventLog_Scheduler)).BeginInit();
            this.eventLog_Scheduler.EntryWritten += new System.Diagnostics.EntryWrittenEventHandler(eventLog_Scheduler_EntryWritten);

            //
            // backgroundWorker_JobBuilder
            //
            this.backgroundWorker_JobBuilder.WorkerReportsProgress = true;
            this.backgroundWorker_JobBuilder.WorkerSupportsCancellation = true;
            this.backgroundWorker_JobBuilder.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker_JobBuilder_DoWork);
            this.backgroundWorker_JobBuilder.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker_JobBuilder_RunWorkerCompleted);

            // backgroundWorker_JobProcessor
            //
            this.backgroundWorker_JobProcessor.WorkerReportsProgress = true;
            this.backgroundWorker_JobProcessor.WorkerSupportsCancellation = true;
            this.backgroundWorker_JobProcessor.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker_JobProcessor_DoWork);
            this.backgroundWorker_JobProcessor.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker_JobProcessor_RunWorkerCompleted);

            //
            // MXSchedulerService
            //
            this.CanHandlePowerEvent = true;
            this.CanHandleSessionChangeEvent = true;
            this.CanShutdown = true;
            this.ServiceName = "MXSchedulerService";
            ((System.ComponentModel.ISupportInitialize)(this.eventLog_Scheduler)).EndInit();

        }
    }
}
