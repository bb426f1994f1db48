using System;
using Caffeine.Jni;

namespace java.rmi
{
    /// <summary>
    /// A ServerError is thrown as a result of a remote method invocation
    /// when an Error is thrown while processing the invocation on the server,
    /// either while unmarshalling the arguments, executing the remote method itself,
    /// or marshalling the return value.
    /// </summary>
    public class ServerError : java.rmi.RemoteException
    {
        /// <summary>
        /// Constructs a ServerError with a specific detail message and nested Error.
        /// </summary>
        public ServerError (java.lang.String arg0, java.lang.Error arg1)
            : base(ctor0, new object[] { arg0, arg1 })
        {
        }
        /// <summary>
        /// Lets subclasses pick their own Java constructor and arguments.
        /// </summary>
        protected ServerError (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Wraps an existing Java reference, for example one caught from a Java call, without
        /// building a new error.
        /// </summary>
        public ServerError (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        private static readonly JConstructor ctor0;

        

        /// <summary>
        /// Only the message-and-Error constructor exists here, so the nested cause must be a Java
        /// Error and not an Exception.
        /// </summary>
        static ServerError()
        {
            clazz = JClass.ForName("java/rmi/ServerError");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Error;)V");
        }

        
    }
}
