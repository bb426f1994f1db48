using System;
using System.Collections.Generic;
using System.ComponentModel;
using Database;
using log4net;

namespace JobManager
{
    /// <summary>
    /// This class manages the execution of a sequence of jobs. It is useful if you want to run a sequence of tasks as a group.
    /// The status of an individual job is not visible to a caller of DoJob. 
    /// Likewise no error is raised if one of the jobs fails. postJob handlers can be used to check for success of
    /// individual jobs and success or failure can be processed by the post job handler or subsequently by the caller via the overall result.
    /// </summary>
    public class JobSequence : IJob
    {
        /// <summary>
        /// Shared by JobSequence and the nested JobSequenceItem, which logs through it.
        /// </summary>
        private static readonly ILog m_Logger = log4net.LogManager.GetLogger(typeof (JobSequence));

        /// <summary>
        /// A job sequence item.
        /// </summary>
        public class JobSequenceItem : IJobCollectionItem
        {
            private IJob m_job;
            public IJob job
            {
                get { return m_job; }
                set { m_job = value; }
            }

            private string jobProgressDescription;
            private string jobProgressCaption;

            /// <summary>
            /// Runs only after the child returned and only if it did not set e.Cancel. Whatever it
            /// returns replaces e for this item's result and for every later item in the sequence.
            /// </summary>
            internal JobSequence.postJobProcessingFnPtrType postJobProcessingFn;

            public event ProgressChangedEventHandler ProgressChanged;

            //raised when completed - either with error or good result
            public event RunWorkerCompletedEventHandler Completed;

            /// <summary>
            /// completed is set only on the non-throwing path. result is set on both paths, so a
            /// failed item has a result with Error while isCompletedSucessfully still returns
            /// false.
            /// </summary>
            internal bool completed = false;
            internal RunWorkerCompletedEventArgs result = null;

            public JobSequenceItem(IJob job, string jobProgressDescription, postJobProcessingFnPtrType postJobProcessingFn = null)
            {
                this.job = job;
                this.jobProgressDescription = jobProgressDescription;
                this.postJobProcessingFn = postJobProcessingFn;
            }

            /// <summary>
            /// For example, description "Update Firmware" with jobNo 3 and count 5 gives "Update
            /// Firmware (3 of 5)". This is the progress text whenever the child reports without a
            /// string UserState.
            /// </summary>
            internal void setJobProgressCaption(int jobNo, int count)
            {
                this.jobProgressCaption = jobProgressDescription + " (" + jobNo + " of " + count + ")";
            }

            /// <summary>
            /// True only when the item finished without throwing, was not cancelled and its Result
            /// is JobStateEnum.ProcessedOk. A Result of any other type is logged and counts as
            /// failure.
            /// </summary>
            public bool isCompletedSucessfully
            {
                get
                {
                    if (!completed || result == null || result.Error != null)
                    {
                        return false;
                    }
                    if (result.Cancelled)
                    {
                        return false;
                    }
                    if (!(result.Result is JobProcessor.JobStateEnum))
                    {
                        m_Logger.Error("unexpected result type. Type=" + (result.Result == null ? "null" : result.Result.GetType().FullName));
                        return false;
                    }
                    JobProcessor.JobStateEnum state = (JobProcessor.JobStateEnum) result.Result;
                    return (JobProcessor.JobStateEnum.ProcessedOk == state);
                }
            }

            protected void _ProgressChanged(object sender, ProgressChangedEventArgs e)
            {
                m_Logger.Debug("....sub task reported progress = " + e.ProgressPercentage);
                //replace our progress caption with the child task progress script
                string userMessage = jobProgressCaption;
                if (e.UserState is string)
                {
                    userMessage = e.UserState.ToString();
                }
                //pass the overall progress plus our progress message
                if (ProgressChanged != null)
                    ProgressChanged(this, new ProgressChangedEventArgs(e.ProgressPercentage, userMessage));
            }


            /// <summary>
            /// The handler is attached to the shared worker only while this child runs, so the
            /// child's reports are relabelled for this item. The finally removes it even when the
            /// child throws, otherwise later reports on the same worker would still pass through
            /// this item.
            /// </summary>
            internal DoWorkEventArgs DoJob(BackgroundWorker worker, DoWorkEventArgs e)
            {
                
                try
                {
                    worker.ProgressChanged += _ProgressChanged;

                    job.DoJob(worker, e);

                    //invoke post processing
                    if (postJobProcessingFn != null && !e.Cancel)
                    {
                        //may change e
                        e = postJobProcessingFn.Invoke(job, e);
                    }

                    // Set only here, after post-processing, so a throw from the job or from
                    // postJobProcessingFn leaves completed false.
                    completed = true;
                    result = new RunWorkerCompletedEventArgs(e.Result, null, e.Cancel);
                    raiseCompletedEvent(result);
                }
                catch (Exception ex)
                {
                    // Listeners get the error before it is rethrown, so they see the failure even
                    // though the rest of the sequence does not run.
                    result = new RunWorkerCompletedEventArgs(e.Result, ex, e.Cancel);
                    raiseCompletedEvent(result);
                    throw;
                }
                finally
                {
                    worker.ProgressChanged -= _ProgressChanged;

                }
                return e;
            }

            /// <summary>
            /// Handler exceptions are logged and swallowed, so a failing listener cannot turn a
            /// finished job into a failed one or replace the exception being rethrown.
            /// </summary>
            private void raiseCompletedEvent(RunWorkerCompletedEventArgs result)
            {
                try
                {
                    if (Completed != null)
                    {
                        Completed(this, result);
                    }
                }
                catch (Exception ex)
                {
                    m_Logger.Error("exceptions while raising event group WorkerComplete", ex);
                }
            }
        }

        /// <summary>
        /// Gets the child job and its args. The returned args become e for the rest of the
        /// sequence.
        /// </summary>
        public delegate DoWorkEventArgs postJobProcessingFnPtrType(IJob job, DoWorkEventArgs e);

        private readonly ICollection<JobSequenceItem> m_JobList;
        /// <summary>
        /// Called at the start of every DoJob and appends to m_JobList, so each DoJob on the same
        /// instance adds another copy of the items.
        /// </summary>
        protected virtual void BuildJobList(ICollection<JobSequenceItem> jobList)
        {
        }

        //if external bw is cancelled, we send a cancel to the child whilst the child is running
        //this causes the next job to exit immediately and cannot therefore continue
        //after the child has completed
        private BackgroundWorker m_externalBw = null;

        //we have to use our own bw. This is a single instance re-used for each job so we
        //can cancel it to abort jobs if the external bw is cancelled
        //a new instance has to be created for each new job sequence.
        private BackgroundWorker m_internalBw = null;

        //child results provided on completion
        protected RunWorkerCompletedEventArgs m_ChildResult = null;
        //last error encountered by child
        protected Exception m_ChildCompletionError = null;

        /// <summary>
        /// The collection is kept, not copied. BuildJobList is still called on it, and the default
        /// adds nothing.
        /// </summary>
        public JobSequence(ICollection<JobSequenceItem> jobSequence)
        {
            m_JobList = jobSequence;
        }

        //subclasses may build the sequence in BuildJobList
        protected JobSequence()
        {
            m_JobList = new List<JobSequenceItem>();
        }

        //return the id of the job in the db queue
        public long? GetJobId()
        {
            //none specified for this type of job
            return null;
        }

        /// <summary>
        /// A subclass that builds its items in BuildJobList has an empty list until DoJob starts,
        /// so this returns no ids before then.
        /// </summary>
        public ICollection<long> GetJobIds()
        {
            if (m_JobList == null)
                return new long[] {};
            var result = new List<long>();
            foreach (JobSequenceItem item in m_JobList)
            {
                if (item.job != null)
                    result.AddRange(item.job.GetJobIds());
            }
            return result;
        }

        //after a call to DoJob the result will indicate that the job sequence has
        //succeeded (all jobs were completed), failed (job failed and was aborted) or was cancelled
        public void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            // Kept for _SubTaskProgressChanged, which forwards child progress to this worker and
            // watches its CancellationPending.
            m_externalBw = bw;
            bw.ProgressChanged += _ProgressChanged;
            // Starting state only. Each child overwrites e.Result, so after the loop it holds what
            // the last item run (or its post handler) left.
            e.Result = JobProcessor.JobStateEnum.Processing;

            BuildJobList(m_JobList);

            m_Logger.Info("starting job sequence - number of jobs = " + m_JobList.Count);

            // Made fresh per DoJob and never started; children only see it as a worker whose
            // cancellation this sequence controls. Once CancelAsync is called on it, it stays
            // pending for every later child of this run.
            m_internalBw = new BackgroundWorker {WorkerReportsProgress = true, WorkerSupportsCancellation = true};

            //
            //run through each job
            //
            int i = 0;
            foreach (JobSequenceItem item in m_JobList)
            {
                ++i;
                //use this bw so any jobs still running can be cancelled if we are cancelled
                //this bw is shared between the jobs so we can cancel it if there
                //was an outstanding job still running at the time we were cancelled
                if (bw.CancellationPending || e.Cancel)
                {
                    // Checked before each item only. A cancel during the last item is not seen
                    // here, but e.Cancel set by any child stops all remaining items.
                    e.Cancel = true;
                    break;
                }

                item.setJobProgressCaption(i, m_JobList.Count);
                //subscribe to progress changed events in the child job
                //unsubscribe after child has exited
                item.ProgressChanged += _SubTaskProgressChanged;

                //invoke the child job
                //always pass the background worker of our self. 
                //Previously we passed bw of the child in which cause
                //the child to exit occasionally when we were cancelled.
                e = item.DoJob(m_internalBw, e);

                item.ProgressChanged -= _SubTaskProgressChanged; 
            }

            //unsubscribe
            bw.ProgressChanged -= _ProgressChanged;

            // Logged for success, failure and cancel alike; only a thrown exception skips it. The
            // outcome is carried in e.
            m_Logger.Info("Job sequence has completed without throwing exceptions.");
        }

        //EventHandler for sub jobs progress changed events
        protected void _SubTaskProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            // A running child is cancelled only through this handler, so a child that never
            // reports progress keeps running until it returns.
            m_Logger.Debug("....sub task reported progress = " + e.ProgressPercentage);
            // m_externalBw must have WorkerReportsProgress set, otherwise ReportProgress throws
            // InvalidOperationException.
            m_externalBw.ReportProgress(e.ProgressPercentage, e.UserState);

            //only cancel if the external worker has been cancelled
            //not if the bw for the child is cancelled for other reasons
            //avoid IllegalOperation exception if the bw doesnt have this capability
            if (m_externalBw.CancellationPending && m_internalBw.WorkerSupportsCancellation)
            {
                m_Logger.Debug("requesting cancellation of child task= " + e.UserState);
                m_internalBw.CancelAsync();
            }
        }

        /// <summary>
        /// Only logs. It is attached to the external worker for the duration of DoJob.
        /// </summary>
        private void _ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            m_Logger.Debug(".....job sequence reported progress = " + e.ProgressPercentage);
        }
    }
}
