/*
 * Collects totals from one scale. It builds a CollectTotals job for the scale and, unless building
 * was cancelled, records the job id and runs the job through JobProcessor.JobProcessJob with a
 * callback for each record. The callback writes each response record as a totals file under the
 * project's Data\Totals folder and then imports the project's unprocessed totals files into its
 * database. The final job state in e.Result must be ProcessedOk or Cancelled, or the method
 * throws.
 */
using Database;
using Driver_Adapter;
using System.ComponentModel;

namespace JobManager
{
    class JobScaleCollectTotals : JobScaleComms, IJob
    {
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobScaleCollectTotals));

        internal JobScaleCollectTotals(NetworkScale scale, IProject project) : base(scale, project)
        {}

        public void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            bw.ProgressChanged += new ProgressChangedEventHandler(_ProgressChanged);

            m_Logger.Debug("building collect totals job");
            PostedJobDetails postedJobDetails = JobBuilder.BuildJob(
                null,
                null,
                JobBuilder.CommunicationsTypeEnum.CollectTotals,
                new NetworkScale[] { m_scale },
                bw,
                e);
            // Cancellation while building leaves no job id and no run, and the result is set to
            // Cancelled directly.
            if (e.Cancel)
            {
                e.Result = JobProcessor.JobStateEnum.Cancelled;
            }
            else
            {
                SetJobId(postedJobDetails.ID);
                m_Logger.Debug("running collect totals job");
                IJob job = new JobProcessor.JobProcessJob(postedJobDetails.ID.Value, null, ResponseRecordReadComplete);
                job.DoJob(bw, e);
            }


            checkCommsTaskCompleteOk((JobProcessor.JobStateEnum)(e.Result), "backup totals");

            // detach from background worker here
            bw.ProgressChanged -= _ProgressChanged;

            m_Logger.Debug("collect totals job finished without throwing exception");
        }

        /// <summary>
        /// Runs once per response record; because the import follows every write, totals reach the
        /// database as records arrive and not only at the end.
        /// </summary>
        private void ResponseRecordReadComplete(long batchId, string ShortTableName, ref object callbackStateData, ref Driver.CommunicationsStatusEnum status, ResponseRecord record)
        {
            JobProcessor.WriteTotalsFileForNetwork(record, m_scale.NetworkID, System.IO.Path.Combine(m_project.Location, "Data", "Totals"));
            // Read them into the database
            JobProcessor.ImportTotals(m_project.GetUnprocessedTotalsFiles(), m_project.Database, false);
        }
    }
}
