/*
 * Exception signalling that a requested job does not exist; derived from ApplicationException, its
 * constructors pass message, inner exception or serialized data straight to the base.
 */
using System;
using System.Runtime.Serialization;

namespace JobManager.Exceptions
{
    public class JobDoesNotExistException : ApplicationException
    {
        public JobDoesNotExistException ()
        {
        }

        public JobDoesNotExistException (string message)
            : base(message)
        {
        }

        public JobDoesNotExistException (string message, Exception innerException)
            : base(message, innerException)
        {
        }

        protected JobDoesNotExistException (SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
        }
    }
}
