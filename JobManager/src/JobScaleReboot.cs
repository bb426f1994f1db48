/*
 * Posts a reboot job of the chosen type for one scale through JobBuilder and runs it with
 * JobProcessor.JobProcessJob on the worker thread, logging progress while it runs. The job state
 * left in e.Result is checked at the end, so any state other than ProcessedOk or Cancelled throws
 * to the worker.
 */
using Database;
using System;
using System.ComponentModel;

namespace JobManager
{
    public class JobScaleReboot : JobScaleComms, IJob
    {
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobScaleReboot));

        /// <summary>
        /// Warm unless the constructor is given another accepted type.
        /// </summary>
        private JobBuilder.CommunicationsTypeEnum m_bootType = JobBuilder.CommunicationsTypeEnum.RebootWarm;

        /// <summary>
        /// Only the warm, cold and factory reboot types are accepted; any other type throws at
        /// construction time.
        /// </summary>
        public JobScaleReboot(NetworkScale scale, JobBuilder.CommunicationsTypeEnum bootType = JobBuilder.CommunicationsTypeEnum.RebootWarm)
            : base(scale, null)
        {
            m_bootType = bootType;

            switch (bootType)
            {
                case JobBuilder.CommunicationsTypeEnum.RebootWarm:
                case JobBuilder.CommunicationsTypeEnum.RebootCold:
                case JobBuilder.CommunicationsTypeEnum.RebootFactory:
                    break;
                default:
                    throw new ArgumentOutOfRangeException("invalid reboot type passed to JobScaleReboot ctor. Value=" + bootType);
            }
        }

        public void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            bw.ProgressChanged += new ProgressChangedEventHandler(_ProgressChanged);

            m_Logger.Debug("building reboot job table type=" + m_bootType);
            // The database and table list are null here, so only the reboot type and the single
            // scale define the posted job.
            PostedJobDetails postedJobDetails = JobBuilder.BuildJob(
                null,
                null,
                m_bootType,
                new NetworkScale[] { m_scale },
                bw,
                e);
            // If building the job was cancelled, it is reported as Cancelled and no job id is set.
            if (e.Cancel)
            {
                e.Result = JobProcessor.JobStateEnum.Cancelled;
            }
            else
            {
                SetJobId(postedJobDetails.ID);
                m_Logger.Debug("running reboot job");
                // Using ID.Value requires BuildJob to have returned an ID whenever it did not
                // cancel.
                IJob job = new JobProcessor.JobProcessJob(postedJobDetails.ID.Value);
                job.DoJob(bw, e);
            }

            // detach from background worker here
            bw.ProgressChanged -= _ProgressChanged;

            // The progress handler is already removed at this point, so a throw here leaves no
            // subscription on the worker.
            checkCommsTaskCompleteOk((JobProcessor.JobStateEnum)(e.Result), "reboot");

            m_Logger.Debug("reboot job finished without throwing exception");
        }
    }
}
