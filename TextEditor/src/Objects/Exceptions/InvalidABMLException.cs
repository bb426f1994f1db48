/*
 * Declares an exception type that adds no state or behaviour of its own, and only passes a message
 * and an optional cause through to Exception.
 */
using System;
using System.Runtime.Serialization;

namespace TextEditor.Objects.Exceptions
{
    /// <summary>
    /// Exception Class
    /// </summary>
    class InvalidABMLException : Exception
    {
        /// <summary>
        /// Default constructor
        /// </summary>
        public InvalidABMLException()
        {
        }

        public InvalidABMLException(string message) : base(message)
        {
        }

        /// <summary>
        /// Keeps the wrapped exception as InnerException, so its stack trace stays available.
        /// </summary>
        public InvalidABMLException(string message, Exception innerException) : base(message, innerException)
        {
        }

        /// <summary>
        /// Deserialization constructor: it restores the message and inner exception from serialized
        /// data.
        /// </summary>
        protected InvalidABMLException(SerializationInfo info, StreamingContext context) : base(info, context)
        {
        }
    }
}
