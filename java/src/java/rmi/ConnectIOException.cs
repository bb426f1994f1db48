/*
 * Lets C# code create or hold a java.rmi.ConnectIOException. The static constructor resolves the
 * Java class and two constructor handles by JNI signature. Each public constructor hands one of
 * those handles and its arguments to the base class, which builds the Java object.
 */
using System;
using Caffeine.Jni;

namespace java.rmi
{
    /// <summary>
    /// A ConnectIOException is thrown if an IOException occurs while making a connection to a remote host for 
    /// a remote method call.
    /// </summary>
    public class ConnectIOException : java.rmi.RemoteException
    {
        public ConnectIOException (java.lang.String arg0)
            : base(ctor0, new object[] { arg0 })
        {
        }
        /// <summary>
        /// The second argument becomes the nested cause of the Java exception.
        /// </summary>
        public ConnectIOException (java.lang.String arg0, java.lang.Exception arg1)
            : base(ctor1, new object[] { arg0, arg1 })
        {
        }
        /// <summary>
        /// Lets subclasses supply their own Java constructor handle and arguments.
        /// </summary>
        protected ConnectIOException (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Wraps an existing Java exception reference instead of creating a new one.
        /// </summary>
        public ConnectIOException (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        private static readonly JConstructor ctor0, ctor1;

        

        /// <summary>
        /// C# runs this before the first instance is built, so ctor0 and ctor1 are set before any
        /// public constructor passes them to base.
        /// </summary>
        static ConnectIOException()
        {
            clazz = JClass.ForName("java/rmi/ConnectIOException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
        }

        
    }
}
