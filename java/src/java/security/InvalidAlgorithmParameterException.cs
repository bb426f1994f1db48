/*
 * Wraps java/security/InvalidAlgorithmParameterException. The static constructor resolves four
 * Java constructors, one for each .NET public constructor: cause only, message and cause, message
 * only, and none. Each passes its handle and arguments on to GeneralSecurityException.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.security;

namespace java.security
{
    public class InvalidAlgorithmParameterException : GeneralSecurityException
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JConstructor ctor1;
        private readonly static JConstructor ctor2;
        private readonly static JConstructor ctor3;
        static InvalidAlgorithmParameterException()
        {
            clazz = JClass.ForName("java/security/InvalidAlgorithmParameterException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }
        /// <summary>
        /// The cause parameter is the java.lang Throwable wrapper, so it must be a wrapped Java
        /// throwable rather than a plain .NET exception.
        /// </summary>
        public InvalidAlgorithmParameterException(Throwable arg0) : base(ctor0, arg0) {}
        
        /// <summary>
        /// Arguments are passed message first, then cause, as the descriptor lists them.
        /// </summary>
        public InvalidAlgorithmParameterException(java.lang.String arg0, Throwable arg1) : base(ctor1, arg0, arg1) {}
        
        public InvalidAlgorithmParameterException(java.lang.String arg0) : base(ctor2, arg0) {}
        
        public InvalidAlgorithmParameterException() : base(ctor3) {}
        
        protected InvalidAlgorithmParameterException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        /// <summary>
        /// Wraps an existing Java exception object instead of creating one.
        /// </summary>
        public InvalidAlgorithmParameterException(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
