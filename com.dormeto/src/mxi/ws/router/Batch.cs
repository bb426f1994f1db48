using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    /// <summary>
    /// Base wrapper for the Java class com.dormeto.mxi.ws.router.Batch, the set of records that
    /// travels to or from a scale. BatchJNIImpl wraps a batch handed back from Java.
    /// </summary>
    public abstract class Batch : java.lang.Object {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/ws/router/Batch");

        protected Batch(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public Batch(JObject other) : base(other) {
        }

        public static new JClass JClass {
            get { return clazz; }
        }
    }
}
