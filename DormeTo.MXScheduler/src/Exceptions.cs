using System;

namespace DormeTo.MXScheduler.Exceptions
{
    /// <summary>
    /// A communications task could not be built or processed; LogAlert reports it as a communications alert.
    /// </summary>
    public class CommunicationsException : Exception
    {
        public CommunicationsException(string message) : base(message) { }
        public CommunicationsException(string message, Exception innerException) : base(message, innerException) { }
    }

    /// <summary>
    /// The automatic backup of the project failed.
    /// </summary>
    public class BackupException : Exception
    {
        public BackupException(string message) : base(message) { }
        public BackupException(string message, Exception innerException) : base(message, innerException) { }
    }
}
