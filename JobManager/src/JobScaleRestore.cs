/*
 * Sends a project's data tables to one scale. The scale comes from the constructor or, when that
 * is null, from e.Argument, and the project is opened and its database loaded before the default
 * send-table list is built. With no tables the job succeeds without contacting the scale.
 * Otherwise it builds a Send or SendChanges job and, unless building was cancelled, records the id
 * and runs the job through JobProcessor.JobProcessJob. The final state must be ProcessedOk or
 * Cancelled, or the method throws.
 */
using Database;
using System;
using System.ComponentModel;

namespace JobManager
{
    class JobScaleRestore : JobScaleComms, IJob
    {
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobScaleRestore));

        private bool m_SendChangesOnly;

        /// <summary>
        /// Leaves the scale null, so DoJob must receive a NetworkScale as e.Argument.
        /// </summary>
        internal JobScaleRestore(IProject projectToRestore, bool sendChangesOnly = false)
            : base(null, projectToRestore)
        {
            m_SendChangesOnly = sendChangesOnly;
        }

        internal JobScaleRestore(IProject projectToRestore, NetworkScale scale, bool sendChangesOnly = false) : base(scale, projectToRestore)
        {
            m_SendChangesOnly = sendChangesOnly;
        }

        public void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            if (null == m_scale)
            {
                if (!(e.Argument is NetworkScale))
                {
                    throw new InvalidCastException("JobProjectConvert: target scale not passed in ctor or passed as argument to DoJob");
                }
                // Stored in the field, so a later DoJob on the same instance reuses this scale and
                // ignores its argument.
                m_scale = (NetworkScale)(e.Argument);
            }

            bw.ProgressChanged += new ProgressChangedEventHandler(_ProgressChanged);

            m_project.Open();
            m_project.Database.LoadDataFromSQLDatabase();

            var defaultTablesToSend = JobBuilder.GetDefaultSendTableList(m_project.Database);
            var tablesToSend = JobBuilder.GetTableNamesFromTableList(defaultTablesToSend);

            // An empty name list means the default send list has no table with data, so
            // ProcessedOk is reported without building a job.
            if (tablesToSend.Count <= 0)
            {
                m_Logger.Info("skipping restore job because no tables have any data in them");
                e.Result = JobProcessor.JobStateEnum.ProcessedOk;
            }
            else
            {
                m_Logger.Debug("building restore job table count=" + tablesToSend.Count);
                PostedJobDetails postedJobDetails = JobBuilder.BuildJob(
                    m_project.Database,
                    tablesToSend,
                    (m_SendChangesOnly ? JobBuilder.CommunicationsTypeEnum.SendChanges : JobBuilder.CommunicationsTypeEnum.Send),
                    new NetworkScale[] { m_scale },
                    bw,
                    e);
                // Cancellation while building leaves no job id and no run, and the result is set
                // to Cancelled directly.
                if (e.Cancel)
                {
                    e.Result = JobProcessor.JobStateEnum.Cancelled;
                }
                else
                {
                    SetJobId(postedJobDetails.ID);
                    m_Logger.Debug("running restore job");
                    IJob job = new JobProcessor.JobProcessJob(postedJobDetails.ID.Value);
                    job.DoJob(bw, e);
                }
            }

            // detach from background worker here
            bw.ProgressChanged -= _ProgressChanged;

            checkCommsTaskCompleteOk((JobProcessor.JobStateEnum)(e.Result), "restore");

            m_Logger.Debug("restore job finished without throwing exception");
        }
    }
}
