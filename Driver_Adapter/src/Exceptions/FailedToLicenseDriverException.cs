using System;
using System.Runtime.Serialization;

namespace Driver_Adapter.Exceptions
{
    [Serializable]
    public class FailedToLicenseDriverException : ApplicationException
    {
        /// <summary>
        ///  Initialised the exception
        /// </summary>
        public FailedToLicenseDriverException() { }
        /// <summary>
        /// Initialises the excpetion to a message
        /// </summary>
        public FailedToLicenseDriverException(string message) : base(message) { }
        /// <summary>
        /// Initialises teh exception to a message and inner expcetion.
        /// </summary>
        public FailedToLicenseDriverException(string message, Exception innerException) : base(message, innerException) { }

        /// <summary>
        /// Serialisation constructor
        /// </summary>
        protected FailedToLicenseDriverException(
            SerializationInfo info,
            StreamingContext context) : base(info, context) { }
    }
}
