/*
 * Wraps java/security/InvalidKeyException with the same four constructor shapes as its Java class:
 * cause, message and cause, message, or nothing. The handles are resolved once in the static
 * constructor and forwarded to KeyException.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.security;

namespace java.security
{
    public class InvalidKeyException : KeyException
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JConstructor ctor1;
        private readonly static JConstructor ctor2;
        private readonly static JConstructor ctor3;
        static InvalidKeyException()
        {
            clazz = JClass.ForName("java/security/InvalidKeyException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }
        /// <summary>
        /// A bare null argument would be ambiguous in C# between the Throwable and String
        /// overloads, so a typed null is needed.
        /// </summary>
        public InvalidKeyException(Throwable arg0) : base(ctor0, arg0) {}
        
        /// <summary>
        /// Argument order must follow the descriptor, message before cause.
        /// </summary>
        public InvalidKeyException(java.lang.String arg0, Throwable arg1) : base(ctor1, arg0, arg1) {}
        
        public InvalidKeyException(java.lang.String arg0) : base(ctor2, arg0) {}
        
        public InvalidKeyException() : base(ctor3) {}
        
        protected InvalidKeyException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        /// <summary>
        /// Wraps an existing Java exception reference.
        /// </summary>
        public InvalidKeyException(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
