namespace JobManager.DB
{
    public partial class JOB
    {
        /// <summary>
        /// JOB_STATE as JobBuilder checks it: a job is PENDING while its batches are processed,
        /// COMPLETE once it is no longer.
        /// </summary>
        public enum jobState
        {
            PENDING = JobProcessor.JobStateEnum.Processing,
            COMPLETE = JobProcessor.JobStateEnum.ProcessedOk
        }
    }
}
