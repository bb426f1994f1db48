/*
 * Exposes the Java NotSerializableException to C#, so instances can be created with or without a
 * message string, or built around an existing JObject.
 */
using System;
using Caffeine.Jni;

namespace java.io
{
    public class NotSerializableException : ObjectStreamException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        protected NotSerializableException (JConstructor ctr, params object[] args) : base (ctr, args)
        {
        }

        public NotSerializableException (JObject other) : base (other)
        {
        }

        /// <generated/>
        public static JClass JClass { get { return clazz; } }
        /// <generated/>
        static NotSerializableException ()
        {
            clazz = JClass.ForName ("java/io/NotSerializableException");
            // ctor0 takes a java.lang.String message and ctor1 takes nothing, matching the two
            // public constructors below; both are resolved only once.
            ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor ("()V");
        }
        /// <generated/>
        public NotSerializableException (java.lang.String arg0) : base (ctor0, arg0)
        {
        }
        /// <generated/>
        public NotSerializableException () : base (ctor1)
        {
        }
    }
}
