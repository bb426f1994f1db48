using System;

namespace JobManager
{
    /// <summary>
    /// What JobBuilder.BuildJob posted: the JOB row's ID, its description, its batch count and
    /// when it was posted. BuildJob clears ID, BatchCount and JobType when the job is removed again.
    /// </summary>
    public class PostedJobDetails
    {
        public long? ID { get; set; }
        public string JobType { get; set; }
        public int BatchCount { get; set; }
        public DateTime PostedDateTime { get; set; }

        public PostedJobDetails(long id, string jobType, int batchCount, DateTime postedDateTime)
        {
            ID = id;
            JobType = jobType;
            BatchCount = batchCount;
            PostedDateTime = postedDateTime;
        }
    }
}
