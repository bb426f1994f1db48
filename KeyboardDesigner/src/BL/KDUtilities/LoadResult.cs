/*
 * Holds the outcome of a load: a success flag, the loaded object (or the default of T), a message
 * and an exception. The three shorter constructors all chain into the four-argument one.
 */
using System;

namespace KeyboardDesigner.BL.KDUtilities
{
  internal class LoadResult<T>
  {
    #region Private Members

    private readonly T _returnObject;
    private readonly bool _success;
    private readonly string _message;
    private readonly KDException _innerException;

    #endregion

    #region Public Methods

    public LoadResult(bool result, T returnObj)
      : this(result, returnObj, string.Empty, null)
    {
    }

    public LoadResult(bool result, T returnObj, string message)
      : this(result, returnObj, message, null)
    {
    }

    public LoadResult(bool result, string message)
      : this(result, default(T), message, null)
    {
    }

    public LoadResult(bool result, T returnObj, string message, Exception innerExcpetion)
    {
      _success = result;
      _returnObject = returnObj;
      _message = message;
      if (innerExcpetion != null)
      {
        // The interface is looked up by its full type name. A match is cast to KDException and
        // kept as given.
        if (innerExcpetion.GetType().GetInterface(typeof(IKDException).ToString()) != null)
        {
          _innerException = (KDException)innerExcpetion;
        }
      }

      // This covers both a null argument and an exception that is not a KD one, so InnerException
      // is never null.
      if (_innerException == null)
      {
        _innerException = new KDException(string.Empty, innerExcpetion);
      }
    }

    public T ReturnObject => _returnObject;

    public bool Success => _success;

    public string Message => _message;

    public Exception InnerException => _innerException;

    #endregion
  }
}
