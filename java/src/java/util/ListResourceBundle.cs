/*
 * Wraps the abstract Java class java/util/ListResourceBundle, caching its no-argument constructor
 * and its handleGetObject and getKeys methods in the static constructor. Each call is forwarded to
 * the JVM object, and the result is wrapped in a C# type.
 */
namespace java.util {
    using Caffeine.Jni;

    public abstract class ListResourceBundle : ResourceBundle {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod handleGetObject_mid0;
        private static readonly JMethod getKeys_mid1;

        static ListResourceBundle() {
            clazz = JClass.ForName("java/util/ListResourceBundle");
            ctor0 = clazz.GetConstructor("()V");
            handleGetObject_mid0 = clazz.GetMethod("handleGetObject", "(Ljava/lang/String;)Ljava/lang/Object;");
            getKeys_mid1 = clazz.GetMethod("getKeys", "()Ljava/util/Enumeration;");
        }

        public ListResourceBundle() : 
                base(ctor0, new object[]{}) {
        }

        protected ListResourceBundle(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public ListResourceBundle(JObject other) : 
                base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        public java.lang.Object handleGetObject(java.lang.String arg0) {
            // The result is wrapped as a plain java.lang.Object, whatever its actual Java class
            // is.
            java.lang.Object @return = new java.lang.Object(handleGetObject_mid0.CallObject(this, arg0));
            return @return;
        }

        public override Enumeration getKeys() {
            // The returned reference is wrapped in EnumerationJNIImpl so it can be returned as an
            // Enumeration.
            Enumeration @return = new EnumerationJNIImpl(getKeys_mid1.CallObject(this));
            return @return;
        }
    }
}
