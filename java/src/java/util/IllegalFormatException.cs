using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from IllegalFormatException.class</summary>
namespace java.util
{
    ///<summary>Unchecked exception thrown when a format string contains an illegal syntax or a format specifier that is incompatible with the given arguments. Only explicitly reference subclasses should be constructed.</summary>
    public class IllegalFormatException : java.lang.IllegalArgumentException
    {
        /// <summary>
        /// No public constructor is bound, so instances come only from subclasses or from wrapping
        /// an existing object.
        /// </summary>
        private static readonly JClass clazz;

#pragma warning disable 612

        static IllegalFormatException()
        {
            clazz = JClass.ForName("java/util/IllegalFormatException");
        }

#pragma warning restore 612

        /// <summary>
        /// Subclasses pass their own Java constructor handle through this constructor.
        /// </summary>
        protected IllegalFormatException(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public IllegalFormatException(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }
    }
}
