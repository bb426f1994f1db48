/*
 * Wraps java/util/logging/ConsoleHandler, caching its no-argument constructor and its close and
 * publish methods once in the static constructor. Both overrides forward to the JVM handler, so
 * records are formatted and written on the Java side.
 */
namespace java.util.logging {
    using Caffeine.Jni;

    public class ConsoleHandler : StreamHandler {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod close_mid0;
        private static readonly JMethod publish_mid1;

        static ConsoleHandler() {
            clazz = JClass.ForName("java/util/logging/ConsoleHandler");
            ctor0 = clazz.GetConstructor("()V");
            close_mid0 = clazz.GetMethod("close", "()V");
            publish_mid1 = clazz.GetMethod("publish", "(Ljava/util/logging/LogRecord;)V");
        }

        public ConsoleHandler() : 
                base(ctor0, new object[]{}) {
        }

        protected ConsoleHandler(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public ConsoleHandler(JObject other) : 
                base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        public override void close() {
            close_mid0.CallVoid(this);
        }

        /// <summary>
        /// Passes the LogRecord wrapper as the argument, and the Java handler decides whether the
        /// record is written.
        /// </summary>
        public override void publish(LogRecord arg0) {
            publish_mid1.CallVoid(this, arg0);
        }
    }
}
