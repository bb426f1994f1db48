using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    /// <summary>
    /// Wrapper for the Java class com.dormeto.mxi.ws.router.ResponseBatch: the scale's reply, with
    /// the status fields in its metadata and one record per row read.
    /// </summary>
    public class ResponseBatch : Batch {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/ws/router/ResponseBatch");
        private static readonly JMethod getMetadata_mid0 = clazz.GetMethod("getMetadata", "()Lcom/dormeto/mxi/ws/router/Metadata;");
        private static readonly JMethod getRecords_mid1 = clazz.GetMethod("getRecords", "()[Lcom/dormeto/mxi/ws/router/Record;");

        protected ResponseBatch(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public ResponseBatch(JObject other) : base(other) {
        }

        public static new JClass JClass {
            get { return clazz; }
        }

        public virtual Metadata getMetadata() {
            return new Metadata(getMetadata_mid0.CallObject(this));
        }

        /// <summary>
        /// Each record is wrapped as RecordJNIImpl, whatever Record subclass Java returns.
        /// </summary>
        public virtual Record[] getRecords() {
            var src = new JObjectArray(getRecords_mid1.CallObject(this)).Elements;
            var records = new Record[src.Length];
            for (int i = 0; i < src.Length; ++i)
                records[i] = src[i] == null ? null : new RecordJNIImpl(src[i]);
            return records;
        }
    }
}
