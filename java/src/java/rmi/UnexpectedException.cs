/*
 * Wraps the Java UnexpectedException with two constructors resolved by JNI descriptor: one takes a
 * message only, the other a message plus a nested exception. Each public constructor sends its
 * handle and arguments to RemoteException.
 */
using Caffeine.Jni;
using java.lang;
namespace java.rmi {
    public class UnexpectedException : RemoteException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static UnexpectedException() {
            clazz = JClass.ForName("java/rmi/UnexpectedException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            // This second descriptor pairs the String message with a java.lang.Exception cause.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
        }
        public UnexpectedException(java.lang.String arg0)
            : base(ctor0, arg0) { }
        public UnexpectedException(java.lang.String arg0, Exception arg1)
            : base(ctor1, arg0, arg1) { }
        protected UnexpectedException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public UnexpectedException(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
    }
}
