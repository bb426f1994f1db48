/*
 * Runs a remote upgrade task through RUAInterface on a BackgroundWorker thread and blocks that
 * thread until the task ends. DoJob starts the task, adds the instance to a shared static list,
 * enables a shared five-second timer and then pumps a DispatcherFrame until OnRuaTaskCompleted
 * ends it. Completion comes either from the interface's notification event or from the timer,
 * which polls every listed task, reports its percentage through the worker, asks for cancellation
 * when the worker wants it, and finishes tasks it finds in a terminal state. The completion
 * handler stores a RuaTaskResults in the DoWorkEventArgs, and DoJob rethrows any error it caught.
 */
using RUA_Interface;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Threading;

namespace JobManager
{
    /// <summary>
    /// Has no database job id of its own; subclasses override GetJobId and GetJobIds to report one.
    /// </summary>
    class JobRuaTask : IJob
    {
        #region ivars
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobRuaTask));
        private RUAInterface.TaskHandleWrapper m_ruaHandle = null;
        /// <summary>
        /// Passed unchanged to StartUpgrade; each inner array describes one target machine, and the
        /// subclass builds it as a type and an address.
        /// </summary>
        private string[][] m_machineTypeAndAddresses;
        /// <summary>
        /// The package and task names are passed to StartUpgrade as a two-element array; they are
        /// protected so a subclass can also record them.
        /// </summary>
        protected string m_packageName = null;
        protected string m_taskName = null;

        /// <summary>
        /// These three are set by DoJob and then read on other threads by the completion handler
        /// and the timer.
        /// </summary>
        private BackgroundWorker m_worker = null;
        private DoWorkEventArgs m_workerDoWorkEventArgs = null;
        private DispatcherFrame m_frame = null;
        /// <summary>
        /// Holds an exception thrown while results were gathered, so DoJob can rethrow it on the
        /// worker thread and the worker reports it as its error.
        /// </summary>
        private Exception m_completionError = null;
        /// <summary>
        /// Guarded by the g_ActiveRuaTasks lock so that only the first of the event path and the
        /// timer path gathers results and ends the frame.
        /// </summary>
        private bool m_completed = false;
        #endregion

        public JobRuaTask(string[][] machineTypeAndAddresses, string packageName, string taskName)
        {
            m_machineTypeAndAddresses = machineTypeAndAddresses;
            m_packageName = packageName;
            m_taskName = taskName;
        }

        public virtual long? GetJobId()
        {
            return null;
        }
        public virtual ICollection<long> GetJobIds()
        {
            return new long[0];
        }

        public virtual void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            // The timer's ReportProgress calls reach this log handler; it is removed again before
            // DoJob returns so that repeated jobs on the same worker do not stack handlers.
            bw.ProgressChanged += new ProgressChangedEventHandler(_ProgressChanged);

            // Paired with DetachCurrentThread after the frame ends; keep both on this worker
            // thread.
            RUAInterface.AttachCurrentThreadAsBackground();

            RUAInterface.TaskCompleteNotificationWrapper notification = new RUAInterface.TaskCompleteNotificationWrapper();
            notification.Completed += OnRuaTaskCompleted;

            // These must be set before the task starts and joins the active list, because the
            // completion handler and the timer read them.
            m_worker = bw;
            m_workerDoWorkEventArgs = e;
            m_frame = new DispatcherFrame();

            lock (g_ActiveRuaTasks)
            {
                // Started under the lock, so a completion that fires at once waits in
                // OnRuaTaskCompleted until the handle is set and the task is listed.
                m_ruaHandle = RUAInterface.StartUpgrade(m_machineTypeAndAddresses, new string[] { m_packageName, m_taskName }, notification);
                m_Logger.Debug("rua task started = " + m_ruaHandle);
                g_ActiveRuaTasks.Add(this);
                g_Timer_Upgrade.Enabled = true;
            }
            // Blocks this worker thread while it processes dispatcher messages, until
            // OnRuaTaskCompleted sets Continue to false.
            Dispatcher.PushFrame(m_frame);
            // Disposed only after the frame has ended, when the completion handler has already
            // run.
            notification.Dispose();
            RUAInterface.DetachCurrentThread();
            
            bw.ProgressChanged -= _ProgressChanged;

            // A failure in the completion handler surfaces here as the job's exception, after the
            // thread has detached and the progress handler is gone.
            if (m_completionError != null)
            {
                throw m_completionError;
            }

            m_Logger.Debug("rua job finished without throwing exception");
        }
        
        /// <summary>
        /// Called from the notification's Completed event or from the timer, possibly on a thread
        /// other than the worker. The first caller reads the state, percentage, error code, info
        /// XML and error summary into e.Result, sets e.Cancel when the state is Cancelled, releases
        /// the handle and always ends the frame.
        /// </summary>
        protected void OnRuaTaskCompleted()
        {
            lock (g_ActiveRuaTasks)
            {
                if (m_completed)
                {
                    return;
                }
                m_completed = true;
            }
            try
            {
                // The task is taken off the list before its handle is queried, so the timer, which
                // polls only under this lock, cannot reach a handle that is about to be disposed.
                lock (g_ActiveRuaTasks)
                {
                    g_ActiveRuaTasks.Remove(this);
                }

                RUAInterface.TaskStateAndPercentCompleteWrapper stateResult = RUAInterface.getTaskStateAndPercentComplete(m_ruaHandle);
                RuaTaskResults results = new RuaTaskResults();
                results.state = stateResult.getState();
                results.finalPercentage = stateResult.getPercentComplete();
                results.errorCode = stateResult.getErrorCode();
                results.detailInfoXML = RUAInterface.getTaskInfo(m_ruaHandle);
                results.errorSummary = RUAInterface.getTaskErrorSummary(m_ruaHandle);
                m_workerDoWorkEventArgs.Result = results;
                m_workerDoWorkEventArgs.Cancel = RUAInterface.TASK_STATE_Wrapper.Cancelled == stateResult.getState();

                // The handle is removed, disposed and set to null only after every query on it has
                // finished.
                RUAInterface.removeTask(m_ruaHandle);
                m_ruaHandle.Dispose();
                m_ruaHandle = null;
            }
            catch (Exception ex)
            {
                // The error is kept rather than thrown, so the finally block still releases the
                // blocked worker thread.
                m_completionError = ex;
            }
            finally
            {
                m_frame.Continue = false;
                // Wakes PushFrame to see it, as WPF's Continue setter does (Mono's does not, so the worker stayed blocked).
                m_frame.Dispatcher.BeginInvoke(DispatcherPriority.Send, new Action(() => { }));
            }
        }

        private void _ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            m_Logger.Debug("....rua task reported progress = " + e.ProgressPercentage);
        }

        /// <summary>
        /// The timer starts disabled with a 5000 ms interval; DoJob turns it on whenever it lists a
        /// task.
        /// </summary>
        static JobRuaTask()
        {
            m_Logger.Debug("RUA update timer interval set to 5000ms");
            g_Timer_Upgrade.Interval = 5000;
            m_Logger.Debug("Disabling RUA update timer");
            g_Timer_Upgrade.Enabled = false;
            g_Timer_Upgrade.Elapsed += new System.Timers.ElapsedEventHandler(Timer_Upgrade_Elapsed);
        }

        /// <summary>
        /// Asks the interface to write a debug log for each active task and logs the returned file
        /// name; the lock keeps the list from changing during the loop.
        /// </summary>
        internal static void DebugLogNow()
        {
            lock (g_ActiveRuaTasks)
            {
                foreach (JobRuaTask jrt in g_ActiveRuaTasks)
                {
                    m_Logger.Info("Create file=" + RUAInterface.DebugLogNow(jrt.m_ruaHandle));
                }
            }
        }

        #region static time/state driven logic

        /// <summary>
        /// Raises Elapsed on a thread-pool thread, so the handler shares state with the worker
        /// threads only through the list lock.
        /// </summary>
        private static System.Timers.Timer g_Timer_Upgrade = new System.Timers.Timer();
        /// <summary>
        /// Shared list of running tasks; it also serves as the lock for m_completed and for
        /// starting tasks.
        /// </summary>
        private static List<JobRuaTask> g_ActiveRuaTasks = new List<JobRuaTask>();

        /// <summary>
        /// The timer is switched off for the whole pass so that passes never overlap; the finally
        /// block turns it back on unless the list turned out empty.
        /// </summary>
        private static void Timer_Upgrade_Elapsed(object sender, System.Timers.ElapsedEventArgs e)
        {
            bool iTimerShouldBeOn = true;

            g_Timer_Upgrade.Enabled = false;
            try
            {
                List<JobRuaTask> taskToFinish = new List<JobRuaTask>();
                lock (g_ActiveRuaTasks)
                {
                    // With no tasks the timer stays off until the next DoJob enables it again.
                    if (g_ActiveRuaTasks.Count() <= 0)
                    {
                        m_Logger.Debug("Disabling RUA update timer");
                        iTimerShouldBeOn = false;
                        RUAInterface.DetachCurrentThread();
                        return;
                    }

                    foreach (JobRuaTask rua in g_ActiveRuaTasks)
                    {

                        RUAInterface.TaskStateAndPercentCompleteWrapper stateResult = RUAInterface.getTaskStateAndPercentComplete(rua.m_ruaHandle);

                        rua.m_worker.ReportProgress(stateResult.getPercentComplete());

                        if (stateResult.isInTerminalState())
                        {
                            // this shouldn't really happen, but just in case we missed a standard event
                            m_Logger.Error("did not get task completion event for task " + rua.m_ruaHandle);
                            // The task is collected rather than completed here, because
                            // OnRuaTaskCompleted removes it from the list being enumerated.
                            taskToFinish.Add(rua);
                        }
                        else if (rua.m_worker.CancellationPending)
                        {
                            m_Logger.Debug("requesting cancellation of RUA task " + rua.m_ruaHandle);
                            RUAInterface.cancelTask(rua.m_ruaHandle);
                        }
                    }
                }
                // need to do this outside the lock or it will be a deadlock

                foreach (JobRuaTask rua in taskToFinish)
                {
                    rua.OnRuaTaskCompleted();
                }


            }
            finally
            {
                if (iTimerShouldBeOn)
                {
                    g_Timer_Upgrade.Enabled = true;
                }
            }
        }

        #endregion

        /// <summary>
        /// Holds the final task outcome; finalPercentage stays -1 and the strings stay null until
        /// the completion handler fills them.
        /// </summary>
        public class RuaTaskResults
        {
            public RUAInterface.TASK_STATE_Wrapper state;
            public int finalPercentage = -1;
            public string errorCode = null;
            public string detailInfoXML = null;
            public string errorSummary = null;
        }
    }
}
