/*
 * Makes a Java InvalidActivityException available as a C# RemoteException subtype. Each public
 * constructor picks the Java constructor with the matching descriptor and passes its arguments on.
 */
using System;
using Caffeine.Jni;

namespace javax.activity
{
    public class InvalidActivityException : java.rmi.RemoteException
    {
        public static JClass JClass { get; } = JClass.ForName("javax/activity/InvalidActivityException");

        static JConstructor ctor0 = JClass.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
        static JConstructor ctor1 = JClass.GetConstructor("(Ljava/lang/Throwable;)V");
        static JConstructor ctor2 = JClass.GetConstructor("(Ljava/lang/String;)V");
        static JConstructor ctor3 = JClass.GetConstructor("()V");

        public InvalidActivityException(java.lang.String arg0, java.lang.Throwable arg1) 
            : base(ctor0, arg0, arg1)
        {
        }
        public InvalidActivityException(java.lang.Throwable arg0) 
            : base(ctor1, arg0)
        {
        }
        public InvalidActivityException(java.lang.String arg0) 
            : base(ctor2, arg0)
        {
        }
        public InvalidActivityException() 
            : base(ctor3)
        {
        }

        /// <summary>
        /// Lets subclasses pass their own Java constructor handle and arguments through to the base
        /// wrapper.
        /// </summary>
        protected InvalidActivityException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an already existing Java exception object instead of constructing a new one on the
        /// Java side.
        /// </summary>
        public InvalidActivityException(JObject other) : base(other)
        {
        }
    }
}
