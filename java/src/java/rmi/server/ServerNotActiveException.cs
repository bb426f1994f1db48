/*
 * Proxies Java's ServerNotActiveException. It binds the no-argument and message constructors once
 * and passes the chosen handle to the Exception proxy base.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.server {
    public class ServerNotActiveException : java.lang.Exception {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static ServerNotActiveException() {
            clazz = JClass.ForName("java/rmi/server/ServerNotActiveException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public ServerNotActiveException() : base(ctor0) {}
        /// <summary>
        /// The string becomes the Java exception's detail message.
        /// </summary>
        public ServerNotActiveException(java.lang.String arg0) : base(ctor1, arg0) {}
        protected ServerNotActiveException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public ServerNotActiveException(JObject other) : base(other) {}
        public static JClass JClass { get { return clazz; } }
    }
}
