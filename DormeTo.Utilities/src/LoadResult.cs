#region Imports

using System;

#endregion

namespace DormeTo.Utilities
{
    ///<summary>
    /// Class LoadResult: This class is returned on every file loading functions to used for checking file loading
    /// operations.
    ///</summary>
    /// <typeparam name="T">Type of the returned object in the load result.</typeparam>
    public class LoadResult<T>
    {
        /// <summary>
        /// Immutable result of a load operation: success flag, payload, message and optional
        /// exception.
        /// </summary>
        private readonly T _returnObject;
        private readonly bool _success;
        private readonly string _message;
        private readonly Exception _innerException;

        /// <summary>
        /// A success result with no message gets an empty string, not null.
        /// </summary>
        public LoadResult(bool result, T returnObj) : this(result, returnObj, "", null)
        {
        }

        public LoadResult(bool result, T returnObj, string message) : this(result, returnObj, message, null)
        {
        }

        /// <summary>
        /// This overload takes no payload, so ReturnObject is default(T), which is null for
        /// reference types.
        /// </summary>
        public LoadResult(bool result, string message) : this(result, default(T), message, null)
        {
        }

        public LoadResult(bool result, T returnObj, string message, Exception innerException)
        {
            _success = result;
            _returnObject = returnObj;
            _message = message;
            if (innerException != null)
            {
                // The given exception is stored as it is, so callers reach the original
                // cause directly through InnerException.
                _innerException = innerException;
            }
        }

        /// <summary>
        /// Gets object in the load result.
        /// </summary>
        public T ReturnObject
        {
            get { return _returnObject; }
        }

        /// <summary>
        /// Gets if the load operation succeeded.
        /// </summary>
        public bool Success
        {
            get { return _success; }
        }

        /// <summary>
        /// Gets the information of the load result.
        /// </summary>
        public string Message
        {
            get { return _message; }
        }

        /// <summary>
        /// Gets the inner exception if one was thrown during the load operation; otherwise in this case, this is null.
        /// </summary>
        public Exception InnerException
        {
            get { return _innerException; }
        }
    }
}
