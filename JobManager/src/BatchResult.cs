namespace JobManager
{
    /// <summary>
    /// BATCH.RESULT values. JobProcessor.SetBatchStatus stores a JobStateEnum there, so these
    /// are the same numbers.
    /// </summary>
    public enum BatchResult
    {
        Processing = JobProcessor.JobStateEnum.Processing,
        Complete = JobProcessor.JobStateEnum.ProcessedOk,
        ExecutedErrors = JobProcessor.JobStateEnum.ProcessedError
    }

    /// <summary>
    /// The data-gathering job types whose completed batches stamp their NETWORK's TIMESTAMP.
    /// JOB.JOB_TYPE holds a JobBuilder.CommunicationsTypeEnum: weight data is the totals
    /// collection; no job type here gathers images or scale statistics, so those two match none.
    /// </summary>
    public enum JobType
    {
        WeightData = JobBuilder.CommunicationsTypeEnum.CollectTotals,
        WeightDataWithImages = -1,
        GetScaleStatistics = -2
    }

    /// <summary>
    /// Batch results written by the comms client: a batch whose driver process is gone was not sent.
    /// </summary>
    public static class MXBCommsClient
    {
        public enum JobResultsEnum
        {
            NoSend = JobProcessor.JobStateEnum.ProcessedError
        }
    }
}
