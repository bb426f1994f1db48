/*
 * Wraps a reference to a Java object that implements java.util.Map so C# code can call its methods
 * through JNI. The static constructor resolves the interface and one method ID per wrapped method,
 * once, before the type is first used. Every instance method then passes this wrapper and its
 * arguments to the cached ID. Object results come back in a fresh C# wrapper. Apart from the
 * inherited handle, the class keeps no per-instance state, so each query reaches the Java map at
 * call time.
 */
namespace java.util {
    using Caffeine.Jni;
    using global::java.lang;
    public sealed class MapJNIImpl : java.lang.Object, Map {
        /// <summary>
        /// Resolved against the Map interface rather than a concrete class, so the method IDs below
        /// apply to any Java class that implements it.
        /// </summary>
        static private readonly JClass clazz;
        static private readonly JMethod remove_mid0;
        static private readonly JMethod get_mid1;
        static private readonly JMethod put_mid2;
        static private readonly JMethod equals_mid3;
        static private readonly JMethod values_mid4;
        static private readonly JMethod hashCode_mid5;
        static private readonly JMethod clear_mid6;
        static private readonly JMethod isEmpty_mid7;
        static private readonly JMethod size_mid8;
        static private readonly JMethod entrySet_mid9;
        static private readonly JMethod putAll_mid10;
        static private readonly JMethod keySet_mid11;
        static private readonly JMethod containsKey_mid12;
        static private readonly JMethod containsValue_mid13;
        /// <summary>
        /// Runs once, before the first access to the type. JNI finds a method by name and
        /// descriptor together, so each descriptor must match the Java declaration exactly. For
        /// example, "(Ljava/lang/Object;)Z" means one Object parameter and a boolean result. An
        /// exception thrown here surfaces as a TypeInitializationException and leaves the type
        /// unusable from then on.
        /// </summary>
        static unsafe MapJNIImpl() {
            MapJNIImpl.clazz = JClass.ForName("java/util/Map");
            MapJNIImpl.remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
            MapJNIImpl.get_mid1 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
            MapJNIImpl.put_mid2 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
            MapJNIImpl.equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            MapJNIImpl.values_mid4 = clazz.GetMethod("values", "()Ljava/util/Collection;");
            MapJNIImpl.hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
            MapJNIImpl.clear_mid6 = clazz.GetMethod("clear", "()V");
            MapJNIImpl.isEmpty_mid7 = clazz.GetMethod("isEmpty", "()Z");
            MapJNIImpl.size_mid8 = clazz.GetMethod("size", "()I");
            MapJNIImpl.entrySet_mid9 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
            MapJNIImpl.putAll_mid10 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
            MapJNIImpl.keySet_mid11 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
            MapJNIImpl.containsKey_mid12 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
            MapJNIImpl.containsValue_mid13 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
        }
        /// <summary>
        /// Adopts an existing Java reference; nothing here invokes a Java constructor. The wrapped
        /// object must already implement java.util.Map for the cached method IDs to apply to it.
        /// </summary>
        public MapJNIImpl(JObject other) : base(other) {
        }
        static public JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Java's remove returns the previous value. Because new always yields a fresh C# wrapper,
        /// a C# null check on the result cannot tell whether a mapping existed.
        /// </summary>
        public new global::java.lang.@Object remove(global::java.lang.@Object arg0) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::java.util.MapJNIImpl.remove_mid0.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Same as remove: a key with no mapping still produces a non-null C# wrapper.
        /// </summary>
        public new global::java.lang.@Object get(global::java.lang.@Object arg0) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::java.util.MapJNIImpl.get_mid1.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Arguments go to JNI in descriptor order, key then value, and the value put returns is
        /// wrapped like get's.
        /// </summary>
        public new global::java.lang.@Object put(global::java.lang.@Object arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::java.util.MapJNIImpl.put_mid2.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// The comparison runs in the JVM through the Java map's equals. Because the method is
        /// declared new rather than override, a call made through a base-class reference does not
        /// reach it.
        /// </summary>
        public new bool equals(global::java.lang.@Object arg0) {
            bool ret = global::java.util.MapJNIImpl.equals_mid3.CallBoolean(this, arg0);
            return ret;
        }
        /// <summary>
        /// The Java collection is wrapped as CollectionJNIImpl whatever its concrete class. Each
        /// call builds a new wrapper, so two calls give distinct C# objects.
        /// </summary>
        public new global::java.util.Collection values() {
            global::java.util.CollectionJNIImpl __ret = new global::java.util.CollectionJNIImpl(global::java.util.MapJNIImpl.values_mid4.CallObject(this));
            return __ret;
        }
        public new int hashCode() {
            int ret = global::java.util.MapJNIImpl.hashCode_mid5.CallInt(this);
            return ret;
        }
        /// <summary>
        /// Empties the Java map itself. Views already obtained from values, keySet or entrySet wrap
        /// Java views backed by that map, so they see the change.
        /// </summary>
        public new void clear() {
            global::java.util.MapJNIImpl.clear_mid6.CallVoid(this);
        }
        public new bool isEmpty() {
            bool ret = global::java.util.MapJNIImpl.isEmpty_mid7.CallBoolean(this);
            return ret;
        }
        public new int size() {
            int ret = global::java.util.MapJNIImpl.size_mid8.CallInt(this);
            return ret;
        }
        /// <summary>
        /// Wrapped as SetJNIImpl; its elements are Java Map.Entry references, which
        /// Map_EntryJNIImpl can wrap.
        /// </summary>
        public new global::java.util.Set entrySet() {
            global::java.util.SetJNIImpl __ret = new global::java.util.SetJNIImpl(global::java.util.MapJNIImpl.entrySet_mid9.CallObject(this));
            return __ret;
        }
        /// <summary>
        /// The argument is handed straight to JNI, so it must stand for a Java Map reference as the
        /// descriptor requires. No C# copy of its entries is made.
        /// </summary>
        public new void putAll(global::java.util.Map arg0) {
            global::java.util.MapJNIImpl.putAll_mid10.CallVoid(this, arg0);
        }
        public new global::java.util.Set keySet() {
            global::java.util.SetJNIImpl __ret = new global::java.util.SetJNIImpl(global::java.util.MapJNIImpl.keySet_mid11.CallObject(this));
            return __ret;
        }
        /// <summary>
        /// Key lookup uses the Java map's own equality, not C# equality.
        /// </summary>
        public new bool containsKey(global::java.lang.@Object arg0) {
            bool ret = global::java.util.MapJNIImpl.containsKey_mid12.CallBoolean(this, arg0);
            return ret;
        }
        public new bool containsValue(global::java.lang.@Object arg0) {
            bool ret = global::java.util.MapJNIImpl.containsValue_mid13.CallBoolean(this, arg0);
            return ret;
        }
    }
}
