using System;

namespace KeyboardDesigner
{
    /// <summary>Marks the designer's own exceptions; LoadResult keeps these as they are.</summary>
    internal interface IKDException
    {
        string SourceTraceString { get; }
    }

    /// <summary>
    /// The designer's exception: the message plus the "Class::Method" that raised it.
    /// </summary>
    [Serializable]
    internal class KDException : Exception, IKDException
    {
        private readonly string _source;

        public KDException(string source, string message) : base(message)
        {
            _source = source;
        }

        public KDException(string source, Exception innerException)
            : base(innerException == null ? string.Empty : innerException.Message, innerException)
        {
            _source = source;
        }

        public KDException(string source, string message, Exception innerException) : base(message, innerException)
        {
            _source = source;
        }

        /// <summary>The raising method, followed by those of the inner designer exceptions.</summary>
        public string SourceTraceString
        {
            get
            {
                IKDException inner = InnerException as IKDException;
                return inner == null ? _source : _source + " <- " + inner.SourceTraceString;
            }
        }
    }

    /// <summary>A file could not be loaded; the message names the file.</summary>
    [Serializable]
    internal class KDLoadResultException : KDException
    {
        public KDLoadResultException(string source, string message) : base(source, message) { }
        public KDLoadResultException(string source, string message, Exception innerException) : base(source, message, innerException) { }
        public KDLoadResultException(string source, Exception innerException) : base(source, innerException) { }
    }

    /// <summary>A null reference met while setting a value.</summary>
    [Serializable]
    internal class KDNullException : KDException
    {
        public KDNullException(string source, Exception innerException) : base(source, innerException) { }
    }
}
