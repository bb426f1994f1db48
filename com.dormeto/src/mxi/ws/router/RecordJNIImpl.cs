using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    /// <summary>
    /// Wraps a Java object that implements the Record type, so it can be used where a managed
    /// Record is expected.
    /// </summary>
    public sealed class RecordJNIImpl : com.dormeto.mxi.ws.router.Record {
        private static readonly JClass clazz;
        static RecordJNIImpl() {
            // Looks up the Record type itself, not a concrete subclass.
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/Record");
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public RecordJNIImpl(JObject other) : 
                base(other) {
        }
    }
}
