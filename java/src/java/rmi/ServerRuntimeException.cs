/*
 * Wraps the Java ServerRuntimeException, so C# can create one from a message and a nested
 * exception or wrap an existing instance. The class and its constructor handle are resolved once,
 * in the static constructor.
 */
using Caffeine.Jni;
namespace java.rmi {
    public class ServerRuntimeException : RemoteException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static ServerRuntimeException() {
            clazz = JClass.ForName("java/rmi/ServerRuntimeException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
        }
        /// <summary>
        /// arg1 must be a java.lang.Exception wrapper, matching the Ljava/lang/Exception; slot in
        /// the descriptor.
        /// </summary>
        public ServerRuntimeException(java.lang.String arg0, java.lang.Exception arg1)
            : base(ctor0, arg0, arg1) { }
        protected ServerRuntimeException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public ServerRuntimeException(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
    }
}
