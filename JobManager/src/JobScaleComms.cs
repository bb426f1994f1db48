/*
 * Shared base for jobs that talk to one network scale within a project. It holds the scale, the
 * project and the database job id that subclasses set after they build a job. Its static helpers
 * turn an instruction's communications status into instruction, batch and job states, reject final
 * states other than ProcessedOk and Cancelled, and turn a BackgroundWorker completion into a job
 * state.
 */
using Database;
using Driver_Adapter;
using JobManager.DB;
using System;
using System.ComponentModel;

namespace JobManager
{
    public abstract class JobScaleComms
    {
        #region ivars
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobScaleComms));
        protected IProject m_project = null;
        protected NetworkScale m_scale = null;
        /// <summary>
        /// Null until a subclass calls SetJobId, so GetJobIds returns an empty collection until
        /// then.
        /// </summary>
        private long? m_JobId = null;
        #endregion

        protected JobScaleComms(NetworkScale scale, IProject project)
        {
            m_scale = scale;
            m_project = project;
        }

        protected void SetJobId(long? jobId)
        {
            m_JobId = jobId;
        }

        public virtual long? GetJobId()
        {
            return m_JobId;
        }
        public virtual System.Collections.Generic.ICollection<long> GetJobIds()
        {
            long? ret = GetJobId();
            return ret == null ? new long[0] : new long[] { GetJobId().Value };
        }

        /// <summary>
        /// SetInstructionStatus decides whether the status counts as an error. The instruction's
        /// error code becomes "-1" or "0", then the batch and the job take their status from the
        /// same two flags, and the job's new state is returned.
        /// </summary>
        internal static JobProcessor.JobStateEnum setDbJobStatus(JOB dbJob, BATCH dbBatch, INSTRUCTION dbInstr, bool cancelled, Driver.CommunicationsStatusEnum commsState)
        {
            bool isError = JobProcessor.SetInstructionStatus(dbInstr, commsState);

            dbInstr.ERROR_CODE = isError ? "-1" : "0";

            JobProcessor.SetBatchStatus(dbBatch, isError, cancelled);
            return JobProcessor.SetJobStatus(dbJob, isError, cancelled);
        }

        /// <summary>
        /// Both ProcessedOk and Cancelled count as success; any other state throws an
        /// ApplicationException that names the job.
        /// </summary>
        public static void checkCommsTaskCompleteOk(JobProcessor.JobStateEnum result, string name)
        {
            if (JobProcessor.JobStateEnum.ProcessedOk != result && JobProcessor.JobStateEnum.Cancelled != result)
            {
                throw new System.ApplicationException("Job " + name + " did not complete sucessfully state=" + result);
            }
        }

        protected void _ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            m_Logger.Debug("....scale comms job reported progress = " + e.ProgressPercentage);
        }

        /// <summary>
        /// The checks come in this order because RunWorkerCompletedEventArgs.Result throws when
        /// Error is set or the work was cancelled; a Result that is not a JobStateEnum counts as
        /// ProcessedError.
        /// </summary>
        public static JobProcessor.JobStateEnum RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                m_Logger.Error("scale comms job reported exception", e.Error);

                return JobProcessor.JobStateEnum.ProcessedError;
            }
            if (e.Cancelled)
            {
                m_Logger.Info("scale comms job reported cancellation");
                return JobProcessor.JobStateEnum.Cancelled;
            }

            if (!(e.Result is JobProcessor.JobStateEnum))
            {
                m_Logger.Error("Job result was not of expected type (JobStateEnum) type=" + e.Result.GetType().FullName);
                return JobProcessor.JobStateEnum.ProcessedError;
            }

            JobProcessor.JobStateEnum result = (JobProcessor.JobStateEnum)e.Result;
            
            m_Logger.Info("scale comms job completion state=" + result);
            return result;
        }
    }
}
