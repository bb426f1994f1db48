/*
 * Exposes the Java OptionalDataException type to C#. No constructor handle is looked up, so
 * instances come only from an existing JObject or through the protected constructor of a subclass.
 */
using Caffeine.Jni;

namespace java.io
{
    public class OptionalDataException : ObjectStreamException
    {
        private static readonly JClass clazz;

        protected OptionalDataException (JConstructor ctr, params object[] args) : base (ctr, args)
        {
        }

        public OptionalDataException (JObject other) : base (other)
        {
        }

        /// <generated/>
        public static JClass JClass { get { return clazz; } }
        /// <generated/>
        static OptionalDataException ()
        {
            clazz = JClass.ForName ("java/io/OptionalDataException");
        }
    }
}
