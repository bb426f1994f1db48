/*
 * Wraps a Java Map.Entry reference, such as one taken from a map's entry set. Each call goes to a
 * method ID looked up once on the nested interface. Key and value come back as fresh
 * java.lang.Object wrappers on every call.
 */
namespace java.util {
    using Caffeine.Jni;
    using global::java.lang;
    public sealed class Map_EntryJNIImpl : java.lang.Object, Map_Entry {
        static private readonly JClass clazz;
        static private readonly JMethod equals_mid0;
        static private readonly JMethod hashCode_mid1;
        static private readonly JMethod getValue_mid2;
        static private readonly JMethod getKey_mid3;
        static private readonly JMethod setValue_mid4;
        static unsafe Map_EntryJNIImpl() {
            // Nested Java types use $ in their binary name, so the interface is looked up as
            // Map$Entry rather than Map.Entry or Map/Entry.
            Map_EntryJNIImpl.clazz = JClass.ForName("java/util/Map$Entry");
            Map_EntryJNIImpl.equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            Map_EntryJNIImpl.hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
            Map_EntryJNIImpl.getValue_mid2 = clazz.GetMethod("getValue", "()Ljava/lang/Object;");
            Map_EntryJNIImpl.getKey_mid3 = clazz.GetMethod("getKey", "()Ljava/lang/Object;");
            Map_EntryJNIImpl.setValue_mid4 = clazz.GetMethod("setValue", "(Ljava/lang/Object;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Adopts an existing entry reference without copying it, so every read goes to the Java
        /// entry.
        /// </summary>
        public Map_EntryJNIImpl(JObject other) : base(other) {
        }
        static public JClass JClass {
            get {
                return clazz;
            }
        }
        public new bool equals(global::java.lang.@Object arg0) {
            bool ret = global::java.util.Map_EntryJNIImpl.equals_mid0.CallBoolean(this, arg0);
            return ret;
        }
        public new int hashCode() {
            int ret = global::java.util.Map_EntryJNIImpl.hashCode_mid1.CallInt(this);
            return ret;
        }
        public new global::java.lang.@Object getValue() {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::java.util.Map_EntryJNIImpl.getValue_mid2.CallObject(this));
            return __ret;
        }
        public new global::java.lang.@Object getKey() {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::java.util.Map_EntryJNIImpl.getKey_mid3.CallObject(this));
            return __ret;
        }
        /// <summary>
        /// Sets the value in the Java entry and wraps the previous value that Java returns.
        /// </summary>
        public new global::java.lang.@Object setValue(global::java.lang.@Object arg0) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::java.util.Map_EntryJNIImpl.setValue_mid4.CallObject(this, arg0));
            return __ret;
        }
    }
}
