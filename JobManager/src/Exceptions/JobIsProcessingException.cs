/*
 * Exception signalling that a job is currently processing; each constructor forwards message,
 * inner exception or serialization data unchanged to ApplicationException.
 */
using System;
using System.Runtime.Serialization;

namespace JobManager.Exceptions
{
    public class JobIsProcessingException : ApplicationException
    {
        public JobIsProcessingException ()
        {
        }

        public JobIsProcessingException (string message)
            : base(message) { }

        public JobIsProcessingException (string message, Exception innerException)
            : base(message, innerException) { }

        /// <summary>
        /// Rebuilds the exception when it is deserialized.
        /// </summary>
        protected JobIsProcessingException (SerializationInfo info, StreamingContext context)
            : base(info, context) { }
    }
}
