/*
 * Defines a serializable exception for failing to find a driver, whose message, inner-exception
 * and deserialization constructors pass straight through to ApplicationException.
 */
using System;
using System.Runtime.Serialization;

namespace Driver_Adapter.Exceptions
{
    [Serializable]
    public class FailedToFindDriverException : ApplicationException
    {
        public FailedToFindDriverException() { }
        public FailedToFindDriverException(string message) : base(message) { }
        public FailedToFindDriverException(string message, Exception innerException) : base(message, innerException) { }
        protected FailedToFindDriverException(
            SerializationInfo info,
            StreamingContext context) : base(info, context) { }
    }
}
