using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    /// <summary>
    /// Wrapper for the Java class com.dormeto.mxi.ws.router.ValueMap, a map from field name to
    /// Value; Metadata and Payload derive from it.
    /// </summary>
    public class ValueMap : java.lang.Object {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueMap");
        private static readonly JMethod entrySet_mid0 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
        /// <summary>
        /// Java's set(String, String) stores the text as a simple value; the C# name says that it
        /// returns nothing.
        /// </summary>
        private static readonly JMethod setVoid_mid1 = clazz.GetMethod("set", "(Ljava/lang/String;Ljava/lang/String;)V");

        protected ValueMap(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public ValueMap(JObject other) : base(other) {
        }

        public static new JClass JClass {
            get { return clazz; }
        }

        public virtual java.util.Set entrySet() {
            return new java.util.SetJNIImpl(entrySet_mid0.CallObject(this));
        }

        public virtual void setVoid(java.lang.String arg0, java.lang.String arg1) {
            setVoid_mid1.CallVoid(this, arg0, arg1);
        }
    }
}
