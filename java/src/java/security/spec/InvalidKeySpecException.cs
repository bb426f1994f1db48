/*
 * Wraps java/security/spec/InvalidKeySpecException for .NET. The static constructor resolves four
 * Java constructors once. Each public .NET constructor forwards the matching handle and its
 * arguments to GeneralSecurityException: cause, message with cause, message, or none.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.security.spec
{
    public class InvalidKeySpecException : GeneralSecurityException
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JConstructor ctor1;
        private readonly static JConstructor ctor2;
        private readonly static JConstructor ctor3;
        static InvalidKeySpecException()
        {
            clazz = JClass.ForName("java/security/spec/InvalidKeySpecException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }
        /// <summary>
        /// A bare null is ambiguous in C# between the Throwable and String overloads, so callers
        /// must cast it.
        /// </summary>
        public InvalidKeySpecException(Throwable arg0) : base(ctor0, arg0) {}
        
        /// <summary>
        /// The message comes before the cause, matching the descriptor.
        /// </summary>
        public InvalidKeySpecException(java.lang.String arg0, Throwable arg1) : base(ctor1, arg0, arg1) {}
        
        public InvalidKeySpecException(java.lang.String arg0) : base(ctor2, arg0) {}
        
        public InvalidKeySpecException() : base(ctor3) {}
        
        protected InvalidKeySpecException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        /// <summary>
        /// Wraps a Java exception object that already exists.
        /// </summary>
        public InvalidKeySpecException(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
