/*
 * Wraps java/util/logging/SocketHandler, caching a constructor that takes a host String and a port
 * int, one that takes no arguments, and the close and publish methods. The constructors create the
 * handler in the JVM, and the overrides forward each call to it.
 */
namespace java.util.logging {
    using Caffeine.Jni;

    public class SocketHandler : StreamHandler {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod close_mid0;
        private static readonly JMethod publish_mid1;

        static SocketHandler() {
            clazz = JClass.ForName("java/util/logging/SocketHandler");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;I)V");
            ctor1 = clazz.GetConstructor("()V");
            close_mid0 = clazz.GetMethod("close", "()V");
            publish_mid1 = clazz.GetMethod("publish", "(Ljava/util/logging/LogRecord;)V");
        }

        /// <summary>
        /// Arguments go in the order of the descriptor (Ljava/lang/String;I)V: the String first,
        /// then the int.
        /// </summary>
        public SocketHandler(java.lang.String arg0, int arg1) : 
                base(ctor0, new object[]{arg0, arg1}) {
        }

        public SocketHandler() : 
                base(ctor1, new object[]{}) {
        }

        protected SocketHandler(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public SocketHandler(JObject other) : 
                base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Closing happens on the JVM handler; no C# state is released here.
        /// </summary>
        public override void close() {
            close_mid0.CallVoid(this);
        }

        public override void publish(LogRecord arg0) {
            publish_mid1.CallVoid(this, arg0);
        }
    }
}
