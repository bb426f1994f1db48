/*
 * Exposes a Java exception as an IOException proxy. The no-argument and message constructors
 * create a new Java object through handles resolved once in the static constructor. The JObject
 * constructor adopts an existing Java reference instead of creating one.
 */
using System;
using Caffeine.Jni;

namespace java.net
{
    public class UnknownServiceException
        : java.io.IOException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static UnknownServiceException()
        {
            clazz = JClass.ForName("java/net/UnknownServiceException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public UnknownServiceException()
            : base(ctor0, new object[] {})
        {
        }

        /// <summary>
        /// The message reaches the Java constructor matched by the single-String signature.
        /// </summary>
        public UnknownServiceException(java.lang.String arg0)
            : base(ctor1, new object[] {arg0})
        {
        }

        protected UnknownServiceException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public UnknownServiceException(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }


    }
}
