using System;
using System.Collections.Generic;
using System.Linq;
using JobManager.DB;
using Driver_Adapter;
using System.ComponentModel;
using System.Collections;
using System.Diagnostics;
using System.Windows.Threading;
using System.Windows;
using Database;

using GalleNix;
using DevExpress.XtraTreeList;
using static JobManager.JobProcessor;

namespace JobManager
{
    public class JobGroup : IJob
    {
        /// <summary>
        /// A collection item that goes into a JobGroup
        /// Represents a processing step in the job. Knows about the worker assigned to it, and it's completion state.
        /// </summary>
        /// <remarks>
        /// At some point we could create other types of JobCollectionItem for chaining items.
        /// </remarks>
        public class JobGroupItem : IJobCollectionItem
        {
            private IJob m_job;
            private System.ComponentModel.BackgroundWorker m_worker;
            internal int progress;
            internal bool completed;
            internal System.ComponentModel.RunWorkerCompletedEventArgs result;

            public event System.ComponentModel.ProgressChangedEventHandler ProgressChanged;
            public event System.ComponentModel.RunWorkerCompletedEventHandler Completed;

            private postJobProcessingFnPtrType postJobProcessingFn;
            
            /// <summary>
            /// A post job processing function can be passed in. This will be called after the job is complete.
            /// This would normall be used to save the DOS Files associated with a project, for example.
            /// The DoWork/RunWorkerCompleted are passed on to the caller, and a RunWorkerCompletedEventArgs returned.
            /// </summary>
            /// <param name="job"></param>
            /// <param name="postJobProcessingFn"></param>
            public JobGroupItem(IJob job, postJobProcessingFnPtrType postJobProcessingFn = null)
            {
                this.job = job;
                this.postJobProcessingFn = postJobProcessingFn;
            }

            /// <summary>
            /// Identifies a job to be processed.
            /// Could contain a sub job with general job settings that all collection items will get copied into each jobCollectionitem.
            /// </summary>
            /// <remarks>
            /// Job may provide a worker_DoWork for us, in which case, we shouldn't be able to override it..
            /// In fact, another possibility could be that we create a jobWorker object that simply takes the job as a whole, calls job methods such as DoWork*/
            public IJob job
            { get { return m_job; } set { m_job = value; } }

            /// <summary>
            /// Internal use only - get worker that is processing the job
            /// </summary>
            internal BackgroundWorker worker
            {
                get { return m_worker; }
                // Assigning a worker also subscribes this item to that worker's events. Assigning
                // twice subscribes twice, and _Completed removes only one pair of handlers.
                set { m_worker = value; m_worker.ProgressChanged += new ProgressChangedEventHandler(_ProgressChanged);
                    m_worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_Completed); }
            }

            /// <summary>
            /// returns true if completed and no exceptions occurred while processing the job.
            /// //easy extension to have it return a bool subclass with reason for incompletion
            /// 
            /// </summary>

            public bool isCompletedSucessfully
            {
                get
                {
                    // Success requires, in this order: the item has completed, it has a result,
                    // there is no error, it was not cancelled, and the result is a JobStateEnum
                    // equal to ProcessedOk.
                    if (!completed || result == null || result.Error != null)
                    {
                        return false;
                    }
                    // is cancelled == false
                    if (result.Cancelled)
                    {
                        return false;
                    }

                    // is the expected result type
                    if (!(result.Result is JobProcessor.JobStateEnum))
                    {
                        // Result may be null here, and then GetType() would throw instead of
                        // logging.
                        m_Logger.Error("unexpected result type. Type=" + result.Result.GetType().FullName);
                        return false;
                    }

                    // is state ok
                    var stateVal = (JobProcessor.JobStateEnum)result.Result;
                    if (JobProcessor.JobStateEnum.ProcessedOk != stateVal)
                    {
                        return false;
                    }
                    return true;
                }
            }
            
            internal void _ProgressChanged(object sender, ProgressChangedEventArgs e)
            {
                progress = e.ProgressPercentage;
                m_Logger.Debug("....sub task reported progress = " + e.ProgressPercentage);

                try
                {
                    if (ProgressChanged != null)
                    {
                        ProgressChanged(this, e);
                    }
                }
                catch (Exception exc)
                {
                    m_Logger.Error("Exception while raising ProgressChanged", exc);
                }
            }

            internal void _Completed(object sender, RunWorkerCompletedEventArgs e)
            {
                m_Logger.Trace("group worker reported completion");

                // The handlers are removed before the completion is recorded, so a worker that is
                // reused, as happens in single-job mode with the caller's worker, stops forwarding
                // events to this item.
                m_worker.RunWorkerCompleted -= new RunWorkerCompletedEventHandler(_Completed);
                m_worker.ProgressChanged -= new ProgressChangedEventHandler(_ProgressChanged);

                // Post-processing runs only after a clean finish. If it throws, the original
                // Result is kept and the exception becomes the item's error, so
                // isCompletedSucessfully returns false.
                if (postJobProcessingFn != null && e.Error == null && !e.Cancelled)
                {
                    try
                    {
                        e = postJobProcessingFn(job, e);
                    }
                    catch (Exception exc)
                    {
                        m_Logger.Error("exceptions while calling postJobProcessingFn", exc);
                        e = new RunWorkerCompletedEventArgs(e.Result, exc, e.Cancelled);
                    }
                }

                completed = true;
                result = e;
                try
                {
                    if (Completed != null)
                    {
                        Completed(this, e);
                    }
                }
                catch (Exception exc)
                {
                    m_Logger.Error("exceptions while raising event group WorkerComplete", exc);
                }
            }
        }

        public delegate RunWorkerCompletedEventArgs postJobProcessingFnPtrType(IJob job, RunWorkerCompletedEventArgs e);

        public event System.ComponentModel.RunWorkerCompletedEventHandler WorkerComplete;
        public event System.ComponentModel.ProgressChangedEventHandler WorkerProgressChanged;

         #region background worker dojob stuff
        private DispatcherFrame m_frame;
        private JobProcessor.JobStateEnum m_overallResult;
        private Exception m_completionError;
        private bool  m_cancelled;
        private readonly ICollection<JobGroupItem> m_JobList;
        #endregion

        public JobGroup(IEnumerable<IJob> jobList)
        {
            m_JobList = new List<JobGroupItem>();
            foreach (IJob item in jobList)
            {
                m_JobList.Add(new JobGroupItem(item));
            }
        }

        public JobGroup(ICollection<JobGroupItem> jobList)
        {
            m_JobList = jobList;
        }

        /// <summary>
        /// Can be overridden by derived classes.
        /// </summary>
        /// <param name="jobList"></param>
        protected virtual void BuildJobList(ICollection<JobGroupItem> jobList)
        {

        }

        protected JobGroup()
        {
            m_JobList = new List<JobGroupItem>();
        }

        /// <summary>
        /// Job group does not have a single job id. Returns nothing id.
        /// If we ever use nested job groups, this would be the root job id.
        /// </summary>
        /// <returns></returns>
        public long? GetJobId()
        {
            return null;
        }
        /// <summary>
        /// Returns the job ids of the jobs run by this job container.
        /// </summary>
        /// <returns></returns>
        public ICollection<long> GetJobIds()
        {
            if (m_JobList == null)
            {
                return new long[0];
            }

            // Add in subjob's job ids.
            List<long> jobIds = new List<long>();
            foreach (JobGroupItem collectionItem in m_JobList)
            {
                if (collectionItem.job != null)
                {
                    jobIds.AddRange(collectionItem.job.GetJobIds());
                }
            }

            return jobIds;
        }

        /// <summary>
        /// The container composite pattern is used to process multiple child jobs.
        /// You would use this method if you were planning on calling this composite worker directly, as opposed to using the background worker containment mechanism.
        /// If your composite worker is using a background worker container, then your code would create a doWorker that called this dowork method, and pass it to
        /// the container.
        /// </summary>
        /// <param name="bw"></param>
        /// <param name="e"></param>
        public virtual void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            // The caller's worker is kept so that progress and cancellation from the child workers
            // can be relayed to it later.
            m_externalBw = bw;
            bw.ProgressChanged += new ProgressChangedEventHandler(_ProgressChanged);

            e.Result = JobProcessor.JobStateEnum.Processing;
            // Build the job list
            BuildJobList(m_JobList);
            m_Logger.Info("starting job group - number of jobs = " + m_JobList.Count);

            // With exactly one job, it runs on the caller's own worker and thread, so no frame is
            // pushed and no overall averaged progress is reported. An empty list skips both
            // branches and leaves the result as Processing.
            if (1 == m_JobList.Count)
            {
                RunOneJobInThisThread(bw, e);
            }
            else if (m_JobList.Count > 0)
            {
                #region code that starts one ore multiple background threads and waits for completion
                foreach (JobGroupItem job in m_JobList)
                {
                    MxThreadPool.WorkItemBackgroundWorker worker = MxThreadPool.createJobRunner(job.job);
                    job.worker = worker;
                    worker.WorkerReportsProgress = true;
                    worker.WorkerSupportsCancellation = true;
                    job.ProgressChanged += new ProgressChangedEventHandler(_WorkerProgressChanged);
                    job.Completed += new RunWorkerCompletedEventHandler(_WorkerCompleted);
                    worker.RunWorkerAsync(e.Argument);
                }

                // Start our dispatcher and lock this thread until complete.
                Dispatcher.PushFrame(m_frame = new DispatcherFrame());

                e.Result = m_overallResult;
                e.Cancel = m_cancelled;

                if (m_completionError != null)
                {
                    throw m_completionError;
                }
                #endregion
            }
            bw.ProgressChanged -= new ProgressChangedEventHandler(_ProgressChanged);
            m_Logger.Info("Job group has completed without throwing exceptions.");
        }

        private void RunOneJobInThisThread(BackgroundWorker bw, DoWorkEventArgs e)
        {

            // The single job gets the caller's worker and runs on it directly, which keeps its own
            // progress reports instead of the group's averaged value.
            JobGroupItem job = m_JobList.First();
            try
            {
                job.worker = bw;
                job.ProgressChanged += new ProgressChangedEventHandler(_WorkerProgressChanged);
                job.Completed += new RunWorkerCompletedEventHandler(_WorkerCompleted);
                job.job.DoJob(bw, e);
                // DoJob was called directly, so no RunWorkerCompleted event fires. Calling
                // _Completed by hand runs the post-processing function, unhooks the handlers and
                // sets completed and result, just as the event would for a spawned worker.
                job._Completed(bw, new System.ComponentModel.RunWorkerCompletedEventArgs(e.Result, null, e.Cancel));
                if (job.result != null && job.result.Error != null)
                {
                    // The post-processing function may turn a clean run into an error. Rethrowing
                    // here makes the single-job path fail the same way as the multi-job path does
                    // with the rolled-up error.
                    throw job.result.Error;
                }
            }
            catch (Exception exc)
            {
                // This overwrites any result set by _Completed, so the item records the exception
                // that actually escaped, including one thrown by the job before _Completed ran.
                job.result = new System.ComponentModel.RunWorkerCompletedEventArgs(e.Result, exc, e.Cancel);
                throw;
            }
        }
        
        /// <remarks>
        /// Presumably process progress was raised by one of our workers, and we now need to raise overall progress.
        /// </remarks>
        private void _WorkerProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            try
            {
                if (this.WorkerProgressChanged != null)
                {
                    this.WorkerProgressChanged(sender, e);
                }
            }
            catch (Exception exc)
            {
                m_Logger.Error("Exception while raising WorkerProgressChanged", exc);
            }

            ReportOverallProgress();
        }

        private void ReportOverallProgress()
        {
            int totalProgress = 0;
            foreach (JobGroupItem worker in m_JobList)
            {
                totalProgress += worker.progress;
            }

            // This is a plain average of the item percentages. For example, items at 100, 50 and 0
            // give 150 / 3 = 50. The list is never empty here, because this only runs from
            // progress events raised by items in the list.
            totalProgress /= m_JobList.Count;

            // We don't report progress in single item mode.
            // The single item in the list is a scale type comms child job, and the scale type comms progress is more accurare than a simple average ...
            // .. as sub tasks could eg take longer, but progress shows higher number than main comms
            if (1 != m_JobList.Count)
            {
                m_externalBw.ReportProgress(totalProgress);
            }

            // Check to see if our DoWork function has been canceled
            if (m_externalBw.CancellationPending == true)
            {
                // Make sure to cancel our individual background threads as well.
                foreach (JobGroupItem worker in m_JobList)
                {
                    if (worker.worker != null && worker.worker.WorkerSupportsCancellation)
                    {
                        worker.worker.CancelAsync();
                    }
                }
            }
        }

        private void _WorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            JobGroupItem item = (JobGroupItem)sender;
            item.ProgressChanged -= new ProgressChangedEventHandler(_WorkerProgressChanged);
            item.Completed -= new RunWorkerCompletedEventHandler(_WorkerCompleted);

            try
            {
                if (WorkerComplete != null)
                {
                    WorkerComplete(sender, e);
                }
            }
            catch (Exception exc)
            {
                m_Logger.Error("Exception while raising WorkerComplete", exc);
            }

            CheckForAndHandleOverallCompletion();
        }

        private void CheckForAndHandleOverallCompletion()
        {
            JobProcessor.JobStateEnum overallResult = JobProcessor.JobStateEnum.Unprocessed;
            bool cancelled = false;
            List<Exception> exceptions = new List<Exception>();

            // This returns early while any item is still running. Only the last completion goes on
            // to store the totals and release the dispatcher frame, so the order in which workers
            // finish does not matter.
            foreach (JobGroupItem worker in m_JobList)
            {
                if (!worker.completed)
                {
                    return;
                }

                // Each item takes exactly one branch: an error wins over cancellation, and
                // cancellation wins over the job's own state. A cancelled result is never cast, so
                // a null Result on a cancelled worker is not touched.
                if (worker.result.Error != null)
                {
                    exceptions.Add(worker.result.Error);
                    overallResult = JobProcessor.andJobStateEnum(overallResult, JobStateEnum.ProcessedError);
                }
                else if (worker.result.Cancelled)
                {
                    cancelled = true;
                }
                else
                {
                    // A job that completes normally must return a JobStateEnum in Result. Any
                    // other type makes this cast throw on the completing worker's event thread.
                    var result = (JobProcessor.JobStateEnum)worker.result.Result;
                    // A job may report cancellation through its returned state instead of through
                    // e.Cancel. Both ways mark the group as cancelled.
                    cancelled |= result == JobProcessor.JobStateEnum.Cancelled;
                    overallResult = JobProcessor.andJobStateEnum(overallResult, result);
                }
            }

            // All workers have completed.

            m_overallResult = overallResult;
            m_cancelled = cancelled;
            // This collects every item's error into one exception for DoJob to rethrow after the
            // frame ends. An empty list is taken to mean no error, because DoJob tests the value
            // for null.
            m_completionError = Database.Common.rollupExceptions("Exceptions encountered while processing job group.", exceptions); 

            m_Logger.Info("group completed");

            if (m_frame != null)
            {
                m_frame.Continue = false;
            }
        }

        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobGroup)); 
        private void _ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            m_Logger.Debug(".....job group reported progress = " + e.ProgressPercentage);
        }

        private BackgroundWorker m_externalBw;           // keep a reference to the passed in bw, as we will respond to events from sub workers, and report on our own bw
    }

    class JobProjectConvert : IJob
    {
        /// <summary>
        /// the job needs to call method on JobManager to convert project - must have this a pointer to this function.
        /// 
        /// </summary>
        /// <param name="fPtr"></param>
        public static void SetConversionFunction(Common.convertProjectFunctionPtr fPtr)
        {
            // This is static and shared by every conversion job. It must be set before any DoJob
            // runs, or DoJob throws.
            g_conversionFnPtr = fPtr;
        }

        public JobProjectConvert(IProject projectToConvert)
        {
            m_projectToConvert = projectToConvert;
        }

        public JobProjectConvert(IProject projectToConvert, string targetScaleType, string targetVersion)
            {
            m_projectToConvert = projectToConvert;
            m_targetScaleType = targetScaleType;
            m_targetVersion = targetVersion;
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
            if (g_conversionFnPtr == null)
            {
                throw new NullReferenceException("conversion function pointer not initialised");
            }

            bw.ProgressChanged += new ProgressChangedEventHandler(_ProgressChanged);

            #region DoJob.Inputs
            // Pick up params from class, if not from the argument
            if (m_targetScaleType == null || m_targetVersion == null)
            {
                if (!(e.Argument is NetworkScale))
                {
                    throw new System.InvalidCastException("JobProjectConvert: target type not passed in ctor or passed as argument");
                }

                var scale = (NetworkScale)e.Argument;
                m_targetScaleType = scale.NetworkType;
                m_targetVersion = scale.NetworkVersion;
            }
            #endregion

            m_Logger.Debug("starting conversion of project = " + m_projectToConvert.ProjectName);
            var outResult = new ConvertProjectResults();    

            outResult.state = g_conversionFnPtr(bw, m_projectToConvert, m_targetScaleType, m_targetVersion);

            #region projectConvert.Outputs
            outResult.detailInfo = m_projectToConvert.ConversionReport;
            // The report is moved into the result and then cleared on the shared project, so the
            // next conversion starts with an empty report.
            m_projectToConvert.ConversionReport = "";
            e.Result = outResult;
            #endregion

            bw.ProgressChanged -= new ProgressChangedEventHandler(_ProgressChanged);
            m_Logger.Debug("project conversion job finished without throwing exception");
        }

        private void _ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            m_Logger.Debug("....project conversion task reported progress = " + e.ProgressPercentage);
        }

        #region member data
        protected IProject m_projectToConvert;
        static Common.convertProjectFunctionPtr g_conversionFnPtr = null;
        protected string m_targetScaleType;
        protected string m_targetVersion;

        /// <summary>
        /// Returned result from the conversion. This will be passed back as the result in bw_RunWorkerCompleted. ....
        /// .... therefore place any output data in this class
        /// </summary>
        public class ConvertProjectResults
        {
            public string detailInfo;
            /// <summary>
            /// The default state is a raw value that is not PASS or FAIL. If it is left unchanged,
            /// convertResultToCommsState maps it to INFORM.
            /// </summary>
            public Database_Editor.ConversionBase.conversionResult state = (Database_Editor.ConversionBase.conversionResult)3;
        }
        #endregion

        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobProjectConvert));

    }

    class JobProjectConvertAsCommsJob : JobProjectConvert
    {
        public JobProjectConvertAsCommsJob(IProject projectToConvert) : base(projectToConvert) { }

        public JobProjectConvertAsCommsJob(IProject projectToConvert, NetworkScale scale) : base(projectToConvert, scale.NetworkType, scale.NetworkVersion)
        {
            m_scale = scale;
        }

        public override long? GetJobId()
        {
            return m_JobId;
        }

        public override ICollection<long> GetJobIds()
        {
            var jobId = GetJobId();
            if (jobId == null)
            {
                return new long[0];
            }

            // GetJobId is called a second time here. This is fine only because m_JobId does not
            // change between the two calls.
            return new [] {GetJobId().Value};
        }

        public override void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            #region DoJob.Inputs
            // This job requires a NetworkScale to know what scale to convert the project too. Pick up params from class, if not from the argument
            if (m_scale == null)
            {
                if (!(e.Argument is NetworkScale))
                {
                    throw new InvalidCastException("JobProjectConvert: target scale not passed in ctor or passed as argument to DoJob");
                }

                m_scale = (NetworkScale)e.Argument;
            }

            string scaleAddress = m_scale.ScaleAddressWithPort;
            // The target type and version are always taken from the scale here, which replaces any
            // values given in the constructor.
            m_targetScaleType = m_scale.NetworkType;
            m_targetVersion = m_scale.NetworkVersion;
            #endregion

            #region /// Create and lock database, and create job ... save
            string connStr = SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;
            m_Logger.Debug("Connection String = " + connStr);

            using (var db = new MXBCommsEntities(connStr))
            {
                JOB job = JobBuilder.createAndSaveJob(db, JobBuilder.CommunicationsTypeEnum.ConvertProject);
                // The job id is known only after the job row has been saved. Until then GetJobIds
                // returns an empty list.
                m_JobId = job.ID;
                BATCH batch = JobBuilder.createAndSaveBatch(db, job, m_scale);
                #endregion
                m_Logger.Info("getting lock on project to test if conversion required for scale = " + scaleAddress);

                // This locks on the project name string, so only code that locks the same string
                // instance is serialised. Equal names held as separate string instances do not
                // block each other.
                lock (m_projectToConvert.ProjectName)
                {
                    #region Add instructions and save to database
                    var projectInfo = new Dictionary<string, string>();
                    projectInfo.Add("ProjectName", m_projectToConvert.ProjectName);
                    projectInfo.Add("CustomerName", m_projectToConvert.Customer);
                    projectInfo.Add("ProjectLocation", m_projectToConvert.Location);
                    projectInfo.Add("ProjectType", m_projectToConvert.Scale);
                    projectInfo.Add("ProjectVersion", m_projectToConvert.Version);
                    projectInfo.Add("scale_type", m_targetScaleType);
                    projectInfo.Add("scale_phase", m_targetVersion);

                    // The batch's blob stream is open only while its instruction and response are written.
                    Common.openStream(batch.ID);
                    INSTRUCTION convertInstruction = JobBuilder.AddInstructionToBatch(m_scale, ref batch, "Project",
                        Table.TableActionEnum.Update, projectInfo);
                    Common.closeStream(batch.ID);

                    // set ProcessInProgress
                    job.JOB_STATE = (int)JobProcessor.JobStateEnum.Processing;
                    // The job is saved as ProcessInProgress before the conversion, so the database
                    // shows it as running while the conversion is under way.
                    db.SaveChanges();
                    #endregion

                    Driver_Adapter.Driver.CommunicationsStatusEnum resultErrorCodes = Driver_Adapter.Driver.CommunicationsStatusEnum.Pending;
                    #region conversion hacky stuff
                    Dictionary<string, string> responseArrayValues = new Dictionary<string, string>();
                    var responseValues = new Dictionary<string, string>();

                    // If ProjectType is already XT or XM, it can only be converted into the same scale type. Can't convert from XT to XM or vice versa
                    if (m_projectToConvert.Scale == "XT SERIES" || m_projectToConvert.Scale == "XM SERIES")
                    {
                        var targetScale = m_targetScaleType;
                        if (targetScale != m_projectToConvert.Scale)
                        {
                            resultErrorCodes = Driver_Adapter.Driver.CommunicationsStatusEnum.Pending;
                            var msg = "The scale type is different to the project type. Project=" + m_projectToConvert.Scale +  " Scale=" + targetScale + ". Could not convert project.";
                            m_Logger.Error(msg + " scale=" + scaleAddress);

                            responseValues.Add("record_error_description", msg);
                            goto projectConvertAlreadyComplete;
                        }
                    }
                    #endregion

                    // If the target version matches the project's current version, the project is
                    // counted as SUCCESS without calling the conversion function.
                    if (m_targetVersion == m_projectToConvert.Version)
                    {
                        resultErrorCodes = Driver_Adapter.Driver.CommunicationsStatusEnum.Ok;
                        var msg = "Skipping conversion of project, protocol version has not changed. version=" + m_projectToConvert.Version;
                        m_Logger.Info(msg + " scale=" + scaleAddress);

                        responseValues.Add("record_error_description", msg);
                        goto projectConvertAlreadyComplete;
                    }

                    #region Actual conversion action - from base class DoJob
                    base.DoJob(bw, e);
                    // If the conversion is cancelled, e.Result is not read, and the response gets
                    // no short text and no log data.
                    if (e.Cancel)
                    {
                        resultErrorCodes = Driver_Adapter.Driver.CommunicationsStatusEnum.Cancelled;
                    }
                    else
                    {
                        var result = (ConvertProjectResults)e.Result;
                        resultErrorCodes = convertResultToCommsState(result, "Project conversion");
                        responseValues.Add("record_error_short_text", result.state.ToString());
                        responseArrayValues.Add("record_log_data", result.detailInfo);
                    }
                    #endregion


                // Both skip paths and the conversion path arrive here, so every run records a
                // response and a final job status.
                projectConvertAlreadyComplete:

                    Driver_Adapter.Response response = JobBuilder.BuildResponse(null, null, responseValues, responseArrayValues);
                    Common.openStream(batch.ID);
                    addResponseToInstruction(convertInstruction, response);
                    Common.closeStream(batch.ID);

                    #region db save data and db commit
                    // The job counts as cancelled if either the worker was cancelled or the result
                    // code says CANCELED.
                    e.Result = JobScaleComms.setDbJobStatus(job, batch, convertInstruction,
                        (e.Cancel || Driver_Adapter.Driver.CommunicationsStatusEnum.Cancelled == resultErrorCodes), resultErrorCodes);

                    // save all the data to the database
                    db.SaveChanges();
                    // This runs after SaveChanges, so the final status is already stored even if
                    // this check throws.
                    JobScaleComms.checkCommsTaskCompleteOk((JobStateEnum)e.Result, "Project conversion");
                    #endregion
                }
            }
        }



    

        #region static functions - made available to derived classes ....which may override dowork

        /// <summary>
        /// Only PASS and FAIL map to their own codes. Every other conversion state becomes INFORM.
        /// A null result or a result of the wrong type throws.
        /// </summary>
        public static Driver_Adapter.Driver.CommunicationsStatusEnum convertResultToCommsState(object result, string name)
        {
            if (result == null)
            {
                throw new NullReferenceException("Job " + name + " result was empty");
            }
            if (!(result is ConvertProjectResults))
            {
                throw new InvalidCastException("Job " + name + " result was not of expected type (ConvertProjectResults) type=" + result.GetType().FullName);
            }

            var convertResults = (ConvertProjectResults)result;
            Driver_Adapter.Driver.CommunicationsStatusEnum resultErrorCodes = Driver_Adapter.Driver.CommunicationsStatusEnum.Pending;
            switch (convertResults.state)
            {
                case Database_Editor.ConversionBase.conversionResult.PASS:
                    resultErrorCodes = Driver_Adapter.Driver.CommunicationsStatusEnum.Ok;
                    break;
                case Database_Editor.ConversionBase.conversionResult.FAIL:
                    resultErrorCodes = Driver_Adapter.Driver.CommunicationsStatusEnum.Errors;
                    break;
            }

            return resultErrorCodes;
        }

        #endregion

        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobProjectConvertAsCommsJob));
        private NetworkScale m_scale;
        private long? m_JobId = null;
    }

}
