/*
 * Wraps java/rmi/ConnectException for .NET, resolving its two Java constructors once in the static
 * constructor: one takes a message, the other a message plus a cause exception.
 */
using Caffeine.Jni;
using System;
using java.io;
using java.lang;

namespace java.rmi
{
    public class ConnectException : RemoteException
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JConstructor ctor1;
        static ConnectException()
        {
            clazz = JClass.ForName("java/rmi/ConnectException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
        }
        public ConnectException(java.lang.String arg0) : base(ctor0, arg0) {}

        /// <summary>
        /// Both arguments go to the Java constructor in descriptor order, message first, then
        /// cause.
        /// </summary>
        public ConnectException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, arg0, arg1) {}

        protected ConnectException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        /// <summary>
        /// Wraps an existing Java exception object without constructing a new one.
        /// </summary>
        public ConnectException(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
