/*
 * Binds the four accessors of the Java Record class once per type and forwards each call to the
 * wrapped Java object. Every getter call wraps the returned reference in a new Metadata or Payload
 * wrapper, so repeated calls give distinct C# objects. The setters pass their wrapper straight
 * through to Java.
 */
using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    /// <summary>
    /// Base wrapper for the Java class com.dormeto.mxi.ws.router.Record: a metadata map and a
    /// payload map. Instruction and Response derive from it; RecordJNIImpl wraps any other record.
    /// </summary>
    public abstract class Record : java.lang.Object, IRecord {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/ws/router/Record");
        /// <summary>
        /// The descriptors must match the Java methods exactly. The getters return Metadata and
        /// Payload, and the setters take them and return void (V).
        /// </summary>
        private static readonly JMethod getMetadata_mid0 = clazz.GetMethod("getMetadata", "()Lcom/dormeto/mxi/ws/router/Metadata;");
        private static readonly JMethod getPayload_mid1 = clazz.GetMethod("getPayload", "()Lcom/dormeto/mxi/ws/router/Payload;");
        private static readonly JMethod setMetadata_mid2 = clazz.GetMethod("setMetadata", "(Lcom/dormeto/mxi/ws/router/Metadata;)V");
        private static readonly JMethod setPayload_mid3 = clazz.GetMethod("setPayload", "(Lcom/dormeto/mxi/ws/router/Payload;)V");

        protected Record(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public Record(JObject other) : base(other) {
        }

        public static new JClass JClass {
            get { return clazz; }
        }

        public virtual Metadata getMetadata() {
            // Each call creates a new wrapper, so do not compare results by C# reference.
            return new Metadata(getMetadata_mid0.CallObject(this));
        }

        public virtual Payload getPayload() {
            return new Payload(getPayload_mid1.CallObject(this));
        }

        public virtual void setMetadata(Metadata arg0) {
            // The change is made on the Java record itself, because this class keeps no
            // per-instance copy of metadata or payload.
            setMetadata_mid2.CallVoid(this, arg0);
        }

        public virtual void setPayload(Payload arg0) {
            setPayload_mid3.CallVoid(this, arg0);
        }
    }
}
