/*
 * Lets C# code create or hold a java.security.spec.InvalidParameterSpecException. The static
 * constructor resolves a no-argument constructor and a message constructor by JNI signature. Each
 * public overload hands its handle to the base class, which builds the Java object.
 */
using System;
using Caffeine.Jni;

namespace java.security.spec
{
    public class InvalidParameterSpecException : java.security.GeneralSecurityException
    {
        /// <summary>
        /// Builds the exception with no detail message.
        /// </summary>
        public InvalidParameterSpecException ()
            : base(ctor0)
        {
        }
        /// <summary>
        /// Builds the exception with the given detail message.
        /// </summary>
        public InvalidParameterSpecException (java.lang.String arg0)
            : base(ctor1, new object[] { arg0 })
        {
        }
        /// <summary>
        /// Lets subclasses supply their own constructor handle and arguments.
        /// </summary>
        protected InvalidParameterSpecException (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Wraps an existing Java exception reference instead of creating a new one.
        /// </summary>
        public InvalidParameterSpecException (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        

        private static readonly JConstructor ctor0, ctor1;

        

        

        

        static InvalidParameterSpecException()
        {
            clazz = JClass.ForName("java/security/spec/InvalidParameterSpecException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        
    }
}
