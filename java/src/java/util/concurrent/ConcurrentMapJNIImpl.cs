/*
 * Lets C# code use a reference to a Java ConcurrentMap as a java.util.concurrent.ConcurrentMap
 * through JNI. The static constructor looks up the interface class and eighteen method handles
 * once, each by name and JNI signature, before any instance method can run. Each instance method
 * calls its handle on the wrapped object with the given arguments. Primitive results are returned
 * directly, object results are wrapped in java.lang.Object, and collection views are wrapped in
 * CollectionJNIImpl or SetJNIImpl so they can be used through those interfaces.
 */
using Caffeine.Jni;
using System;

namespace java.util.concurrent
{
    public sealed class ConcurrentMapJNIImpl : java.lang.Object, java.util.concurrent.ConcurrentMap
    {
        private static readonly JClass clazz;
        /// <summary>
        /// The numeric suffixes keep the handle fields apart, since remove and replace each have
        /// two overloads that differ only in signature.
        /// </summary>
        private static readonly JMethod remove_mid0;
        private static readonly JMethod replace_mid1;
        private static readonly JMethod replace_mid2;
        private static readonly JMethod putIfAbsent_mid3;
        private static readonly JMethod remove_mid4;
        private static readonly JMethod get_mid5;
        private static readonly JMethod put_mid6;
        private static readonly JMethod equals_mid7;
        private static readonly JMethod values_mid8;
        private static readonly JMethod hashCode_mid9;
        private static readonly JMethod clear_mid10;
        private static readonly JMethod isEmpty_mid11;
        private static readonly JMethod size_mid12;
        private static readonly JMethod entrySet_mid13;
        private static readonly JMethod putAll_mid14;
        private static readonly JMethod keySet_mid15;
        private static readonly JMethod containsKey_mid16;
        private static readonly JMethod containsValue_mid17;
        static ConcurrentMapJNIImpl()
        {
            clazz = JClass.ForName("java/util/concurrent/ConcurrentMap");
            // This two-argument remove returns a boolean, Z in the descriptor, that says whether
            // the key was mapped to that value and removed; the one-argument form below returns
            // the removed value instead.
            remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/Object;Ljava/lang/Object;)Z");
            // Two replace handles: this one takes key and new value and returns the old value, and
            // the next takes key, expected value and new value and returns a boolean.
            replace_mid1 = clazz.GetMethod("replace", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
            replace_mid2 = clazz.GetMethod("replace", "(Ljava/lang/Object;Ljava/lang/Object;Ljava/lang/Object;)Z");
            putIfAbsent_mid3 = clazz.GetMethod("putIfAbsent", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
            remove_mid4 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
            get_mid5 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
            put_mid6 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
            equals_mid7 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            values_mid8 = clazz.GetMethod("values", "()Ljava/util/Collection;");
            hashCode_mid9 = clazz.GetMethod("hashCode", "()I");
            clear_mid10 = clazz.GetMethod("clear", "()V");
            isEmpty_mid11 = clazz.GetMethod("isEmpty", "()Z");
            size_mid12 = clazz.GetMethod("size", "()I");
            entrySet_mid13 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
            putAll_mid14 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
            keySet_mid15 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
            containsKey_mid16 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
            containsValue_mid17 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
        }
        /// <summary>
        /// Wraps a Java reference that already exists; no Java object is created here.
        /// </summary>
        public ConcurrentMapJNIImpl(JObject other) : base(other) { }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public bool remove(java.lang.Object arg0, java.lang.Object arg1)
        {
            bool _returnValue = remove_mid0.CallBoolean(this, arg0, arg1);
            return _returnValue;
        }
        public java.lang.Object replace(java.lang.Object arg0, java.lang.Object arg1)
        {
            // The result is wrapped as a plain java.lang.Object, so callers get no more specific
            // type than Object.
            java.lang.Object _returnValue = new java.lang.Object(replace_mid1.CallObject(this, arg0, arg1));
            return _returnValue;
        }
        public bool replace(java.lang.Object arg0, java.lang.Object arg1, java.lang.Object arg2)
        {
            bool _returnValue = replace_mid2.CallBoolean(this, arg0, arg1, arg2);
            return _returnValue;
        }
        /// <summary>
        /// In the ConcurrentMap contract, putIfAbsent stores the value only when the key has no
        /// mapping and returns the value already there, or null.
        /// </summary>
        public java.lang.Object putIfAbsent(java.lang.Object arg0, java.lang.Object arg1)
        {
            java.lang.Object _returnValue = new java.lang.Object(putIfAbsent_mid3.CallObject(this, arg0, arg1));
            return _returnValue;
        }
        public java.lang.Object remove(java.lang.Object arg0)
        {
            // The one-argument remove deletes the key's mapping and returns the value it had.
            java.lang.Object _returnValue = new java.lang.Object(remove_mid4.CallObject(this, arg0));
            return _returnValue;
        }
        public java.lang.Object get(java.lang.Object arg0)
        {
            java.lang.Object _returnValue = new java.lang.Object(get_mid5.CallObject(this, arg0));
            return _returnValue;
        }
        public java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1)
        {
            java.lang.Object _returnValue = new java.lang.Object(put_mid6.CallObject(this, arg0, arg1));
            return _returnValue;
        }
        public bool equals(java.lang.Object arg0)
        {
            bool _returnValue = equals_mid7.CallBoolean(this, arg0);
            return _returnValue;
        }
        public java.util.Collection values()
        {
            // The values view is wrapped in CollectionJNIImpl so callers can reach it through the
            // Collection interface.
            java.util.Collection _returnValue = new CollectionJNIImpl(values_mid8.CallObject(this));
            return _returnValue;
        }
        public int hashCode()
        {
            int _returnValue = hashCode_mid9.CallInt(this);
            return _returnValue;
        }
        public void clear()
        {
            // The descriptor ends in V, so CallVoid is used and nothing is returned.
            clear_mid10.CallVoid(this);
        }
        public bool isEmpty()
        {
            bool _returnValue = isEmpty_mid11.CallBoolean(this);
            return _returnValue;
        }
        public int size()
        {
            int _returnValue = size_mid12.CallInt(this);
            return _returnValue;
        }
        public java.util.Set entrySet()
        {
            // Like keySet below, the entry view is wrapped in SetJNIImpl so it can be used through
            // the Set interface.
            java.util.Set _returnValue = new SetJNIImpl(entrySet_mid13.CallObject(this));
            return _returnValue;
        }
        public void putAll(java.util.Map arg0)
        {
            // arg0 goes to Java as a Map, and its putAll copies each of that map's mappings into
            // the wrapped map.
            putAll_mid14.CallVoid(this, arg0);
        }
        public java.util.Set keySet()
        {
            java.util.Set _returnValue = new SetJNIImpl(keySet_mid15.CallObject(this));
            return _returnValue;
        }
        public bool containsKey(java.lang.Object arg0)
        {
            // Each contains method sends a single argument and returns the Java boolean unchanged.
            bool _returnValue = containsKey_mid16.CallBoolean(this, arg0);
            return _returnValue;
        }
        public bool containsValue(java.lang.Object arg0)
        {
            bool _returnValue = containsValue_mid17.CallBoolean(this, arg0);
            return _returnValue;
        }
    }
}
