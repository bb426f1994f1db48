/*
 * Bundles one batch's ID, its instruction batch size, an opaque caller state object and three
 * callbacks into one object; the setters are private, so every value is fixed once the constructor
 * has run.
 */
using Driver_Adapter;

namespace JobManager
{
    /// <summary>
    /// What JobProcessor hands to the thread (or job) that processes one BATCH.
    /// </summary>
    internal class ProcessBatchParameters
    {
        public int BatchID { get; private set; }
        public int InstructionBatchSize { get; private set; }
        public object CallbackUserStateData { get; private set; }
        public Driver.ResponseRecordReadComplete RecordReadCompleteCallback { get; private set; }
        public JobProcessor.InstructionComplete InstructionCompleteCallback { get; private set; }
        public JobProcessor.BatchComplete BatchCompleteCallback { get; private set; }

        /// <summary>
        /// No argument is checked: a zero or negative size, or a null state or callback, is stored
        /// exactly as given.
        /// </summary>
        public ProcessBatchParameters(int batchId, int instructionBatchSize, object callbackUserStateData, Driver.ResponseRecordReadComplete recordReadCompleteCallback, JobProcessor.InstructionComplete instructionCompleteCallback, JobProcessor.BatchComplete batchCompleteCallback)
        {
            BatchID = batchId;
            InstructionBatchSize = instructionBatchSize;
            CallbackUserStateData = callbackUserStateData;
            RecordReadCompleteCallback = recordReadCompleteCallback;
            InstructionCompleteCallback = instructionCompleteCallback;
            BatchCompleteCallback = batchCompleteCallback;
        }
    }
}
