using System;
using System.Runtime.Serialization;

namespace Driver_Adapter.Exceptions
{
    [Serializable]
    public class FailedToStartDriverException : ApplicationException
    {
        /// <summary>
        /// Initialises the exception
        /// </summary>
        public FailedToStartDriverException() { }

        /// <summary>
        /// Initialises the exception to a message
        /// </summary>
        public FailedToStartDriverException(string message) : base(message) { }

        /// <summary>
        /// Initialises the exception to a message and an inner exception
        /// </summary>
        public FailedToStartDriverException(string message, Exception innerException) : base(message, innerException) { }

        /// <summary>
        /// Initialises the expection when deserialised
        /// </summary>
        protected FailedToStartDriverException(
            SerializationInfo info,
            StreamingContext context) : base(info, context) { }
    }
}
