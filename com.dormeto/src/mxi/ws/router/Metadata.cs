using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    /// <summary>
    /// Wrapper for the Java class com.dormeto.mxi.ws.router.Metadata: the routing fields of a
    /// record (table, action, status).
    /// </summary>
    public class Metadata : ValueMap {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/ws/router/Metadata");

        protected Metadata(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public Metadata(JObject other) : base(other) {
        }

        public static new JClass JClass {
            get { return clazz; }
        }
    }
}
