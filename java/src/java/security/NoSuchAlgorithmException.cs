/*
 * Lets C# code create or hold a java.security.NoSuchAlgorithmException, the exception Java throws
 * when a requested algorithm, for example in MessageDigest.getInstance, has no provider. The
 * static constructor resolves four constructor handles by JNI signature. Each public overload
 * hands its handle and arguments to the base class, which creates the Java object.
 */
using System;
using Caffeine.Jni;

namespace java.security
{
    public class NoSuchAlgorithmException : java.security.GeneralSecurityException
    {
        /// <summary>
        /// Takes only a cause; on the Java side the detail message is then derived from that cause.
        /// </summary>
        public NoSuchAlgorithmException (java.lang.Throwable arg0)
            : base(ctor0, new object[] { arg0 })
        {
        }
        /// <summary>
        /// Takes both a detail message and a cause.
        /// </summary>
        public NoSuchAlgorithmException (java.lang.String arg0, java.lang.Throwable arg1)
            : base(ctor1, new object[] { arg0, arg1 })
        {
        }
        public NoSuchAlgorithmException (java.lang.String arg0)
            : base(ctor2, new object[] { arg0 })
        {
        }
        /// <summary>
        /// Has no message and no cause; only the handle goes to base, without an argument array.
        /// </summary>
        public NoSuchAlgorithmException ()
            : base(ctor3)
        {
        }
        /// <summary>
        /// Lets subclasses supply their own constructor handle and arguments.
        /// </summary>
        protected NoSuchAlgorithmException (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Wraps an existing Java exception reference, for example one caught from a JNI call.
        /// </summary>
        public NoSuchAlgorithmException (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        

        private static readonly JConstructor ctor0, ctor1, ctor2, ctor3;

        

        

        

        /// <summary>
        /// Handles are resolved before any public constructor can pass them to base.
        /// </summary>
        static NoSuchAlgorithmException()
        {
            clazz = JClass.ForName("java/security/NoSuchAlgorithmException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }

        
    }
}
