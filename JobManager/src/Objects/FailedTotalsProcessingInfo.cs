using System;

namespace JobManager.Objects
{
    /// <summary>
    /// Information about a file that had an exception when reprocessing attempted to import data
    /// </summary>
    public class FailedTotalsProcessingInfo
    {
        /// <summary>
        /// Plain holder for one failed file. Nothing is validated, and every property stays
        /// settable after construction.
        /// </summary>
        public FailedTotalsProcessingInfo(string Filename, Exception Error,
            string LastProcessedTableName, bool IsReprocessingFailure)
        {
            this.Filename = Filename;
            this.Error = Error;
            this.IsReprocessingFailure = IsReprocessingFailure;
            this.LastProcessedTableName = LastProcessedTableName;
        }

        public string Filename { get; set; }

        public Exception Error { get; set; }

        public bool IsReprocessingFailure { get; set; }

        public string LastProcessedTableName { get; set; }
    }
}
