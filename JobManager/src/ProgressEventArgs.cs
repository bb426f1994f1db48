using System;

namespace JobManager
{
    /// <summary>
    /// The user state of JobProcessor's progress reports: the instructions processed since the
    /// last report (a step) and the job's total instruction count.
    /// </summary>
    public class ProgressEventArgs : EventArgs
    {
        public int Progress { get; private set; }
        public int MaxValue { get; private set; }

        public ProgressEventArgs(int progress, int maxValue)
        {
            Progress = progress;
            MaxValue = maxValue;
        }
    }
}
