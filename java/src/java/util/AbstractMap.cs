/*
 * Mirrors the Java AbstractMap and its two nested entry classes as C# proxies over Java objects.
 * Every map operation is one JNI call: the static constructor looks up each method by name and
 * descriptor once, and the instance method passes this together with its arguments boxed into an
 * object array. Any returned Java reference is wrapped in a fresh proxy. entrySet is left abstract
 * here, and AbstractMapJNIImpl supplies it for maps that come from Java. The nested entry types
 * follow the same pattern and can also create new Java entries through their resolved
 * constructors.
 */
using Caffeine.Jni;

namespace java.util {
    public abstract class AbstractMap : java.lang.Object, Map {
        private static readonly JClass clazz;
        private static readonly JMethod remove_mid0;
        private static readonly JMethod get_mid1;
        private static readonly JMethod put_mid2;
        private static readonly JMethod values_mid3;
        private static readonly JMethod clear_mid4;
        private static readonly JMethod isEmpty_mid5;
        private static readonly JMethod size_mid6;
        private static readonly JMethod entrySet_mid7;
        private static readonly JMethod putAll_mid8;
        private static readonly JMethod keySet_mid9;
        private static readonly JMethod containsKey_mid10;
        private static readonly JMethod containsValue_mid11;
        private static readonly JMethod equals_mid12;
        private static readonly JMethod toString_mid13;
        private static readonly JMethod hashCode_mid14;

        /// <summary>
        /// Abstract so that each concrete proxy decides how the entry set is fetched. For a map
        /// received from Java, AbstractMapJNIImpl forwards the call to the Java entrySet.
        /// </summary>
        public abstract Set entrySet();

        /// <summary>
        /// Resolves the class and all fifteen method handles once, before any member of the type is
        /// used. The descriptors fix parameter and return types: for example, (Ljava/lang/Object;)Z
        /// takes one Object and returns a boolean.
        /// </summary>
        static AbstractMap() {
            clazz = JClass.ForName("java/util/AbstractMap");
            remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
            get_mid1 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
            put_mid2 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
            values_mid3 = clazz.GetMethod("values", "()Ljava/util/Collection;");
            clear_mid4 = clazz.GetMethod("clear", "()V");
            isEmpty_mid5 = clazz.GetMethod("isEmpty", "()Z");
            size_mid6 = clazz.GetMethod("size", "()I");
            entrySet_mid7 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
            putAll_mid8 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
            keySet_mid9 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
            containsKey_mid10 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
            containsValue_mid11 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
            equals_mid12 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid13 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid14 = clazz.GetMethod("hashCode", "()I");
        }

        /// <summary>
        /// No Java constructor of the abstract class is resolved here, so a subclass supplies the
        /// constructor handle and arguments for the Java object it creates.
        /// </summary>
        protected AbstractMap(JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Wraps a map object that already exists in Java instead of creating a new one.
        /// </summary>
        public AbstractMap(JObject other) : base(other) {}

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Java returns the value that was mapped to the key before removal. The reference is
        /// wrapped as a plain java.lang.Object proxy, whatever its Java class is.
        /// </summary>
        public virtual java.lang.Object remove(java.lang.Object arg0) {
            java.lang.Object ret = new java.lang.Object(remove_mid0.CallObject(this, new object[1]{arg0}));
            return ret;
        }

        public virtual java.lang.Object get(java.lang.Object arg0) {
            java.lang.Object ret = new java.lang.Object(get_mid1.CallObject(this, new object[1]{arg0}));
            return ret;
        }

        /// <summary>
        /// Java stores the pair and returns the value previously held for that key. For example,
        /// put(k, a) followed by put(k, b) leaves b in the map, and the second call returns a.
        /// </summary>
        public virtual java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1) {
            java.lang.Object ret = new java.lang.Object(put_mid2.CallObject(this, new object[2]{arg0, arg1}));
            return ret;
        }

        /// <summary>
        /// The Java result is typed as the Collection interface, so it is wrapped in
        /// CollectionJNIImpl, the concrete proxy used for that interface here. The Java collection
        /// is a view backed by the map, so changes made through either one appear in the other.
        /// </summary>
        public virtual Collection values() {
            CollectionJNIImpl ret = new CollectionJNIImpl(values_mid3.CallObject(this, new object[0]));
            return ret;
        }

        public virtual void clear() {
            clear_mid4.CallVoid(this, new object[0]);
        }

        /// <summary>
        /// Answered by Java on every call; the proxy caches no state, so the result always reflects
        /// the current Java map.
        /// </summary>
        public virtual bool isEmpty() {
            bool ret = isEmpty_mid5.CallBoolean(this, new object[0]);
            return ret;
        }

        public virtual int size() {
            int ret = size_mid6.CallInt(this, new object[0]);
            return ret;
        }

        /// <summary>
        /// Makes a single JNI call to the Java putAll and does not go through the C# put, so a C#
        /// override of put is not involved in copying the entries.
        /// </summary>
        public virtual void putAll(Map arg0) {
            putAll_mid8.CallVoid(this, new object[1]{arg0});
        }

        /// <summary>
        /// Like values, the Set result is wrapped in SetJNIImpl and is a view backed by the Java
        /// map.
        /// </summary>
        public virtual Set keySet() {
            SetJNIImpl ret = new SetJNIImpl(keySet_mid9.CallObject(this, new object[0]));
            return ret;
        }

        /// <summary>
        /// Key lookup uses the Java equals of the keys, not any C# comparison.
        /// </summary>
        public virtual bool containsKey(java.lang.Object arg0) {
            bool ret = containsKey_mid10.CallBoolean(this, new object[1]{arg0});
            return ret;
        }

        public virtual bool containsValue(java.lang.Object arg0) {
            bool ret = containsValue_mid11.CallBoolean(this, new object[1]{arg0});
            return ret;
        }

        /// <summary>
        /// Equality and the hash code are both computed by Java from the map contents. Two
        /// different proxies over equal Java maps therefore compare equal, and the two results stay
        /// consistent with each other.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            bool ret = equals_mid12.CallBoolean(this, new object[1]{arg0});
            return ret;
        }

        public override java.lang.String toString() {
            java.lang.String ret = new java.lang.String(toString_mid13.CallObject(this, new object[0]));
            return ret;
        }

        public override int hashCode() {
            int ret = hashCode_mid14.CallInt(this, new object[0]);
            return ret;
        }

        /// <summary>
        /// Proxy for the mutable Java map entry. It can create a new Java entry from a key and a
        /// value or from another entry, or wrap an entry that already exists.
        /// </summary>
        public class SimpleEntry : java.lang.Object, Map_Entry, java.io.Serializable {
            private static readonly JClass clazz;
            private static readonly JConstructor ctor0;
            private static readonly JConstructor ctor1;
            private static readonly JMethod getValue_mid0;
            private static readonly JMethod getKey_mid1;
            private static readonly JMethod setValue_mid2;
            private static readonly JMethod equals_mid3;
            private static readonly JMethod toString_mid4;
            private static readonly JMethod hashCode_mid5;

            /// <summary>
            /// Resolves the nested class by its binary name with a dollar sign, the form JNI uses
            /// for nested classes, along with two constructors and six methods.
            /// </summary>
            static SimpleEntry() {
                clazz = JClass.ForName("java/util/AbstractMap$SimpleEntry");
                ctor0 = clazz.GetConstructor("(Ljava/lang/Object;Ljava/lang/Object;)V");
                ctor1 = clazz.GetConstructor("(Ljava/util/Map$Entry;)V");
                getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/lang/Object;");
                getKey_mid1 = clazz.GetMethod("getKey", "()Ljava/lang/Object;");
                setValue_mid2 = clazz.GetMethod("setValue", "(Ljava/lang/Object;)Ljava/lang/Object;");
                equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
                toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
            }

            public SimpleEntry(java.lang.Object arg0, java.lang.Object arg1) : base(ctor0, new object[]{arg0, arg1}) {}

            /// <summary>
            /// The key and value are copied out of the given entry when the Java object is built,
            /// so later changes to that entry are not seen by the new one.
            /// </summary>
            public SimpleEntry(Map_Entry arg0) : base(ctor1, new object[]{arg0}) {}

            protected SimpleEntry(JConstructor ctr, params object[] args) : base(ctr, args) {}

            public SimpleEntry(JObject other) : base(other) {}

            public static JClass JClass {
                get {
                    return clazz;
                }
            }

            public virtual java.lang.Object getValue() {
                java.lang.Object ret = new java.lang.Object(getValue_mid0.CallObject(this, new object[0]));
                return ret;
            }

            public virtual java.lang.Object getKey() {
                java.lang.Object ret = new java.lang.Object(getKey_mid1.CallObject(this, new object[0]));
                return ret;
            }

            /// <summary>
            /// Replaces the value held in the Java entry and returns the old one. For example, an
            /// entry (k, 1) holds (k, 2) after setValue(2), and the call returns 1.
            /// </summary>
            public virtual java.lang.Object setValue(java.lang.Object arg0) {
                java.lang.Object ret = new java.lang.Object(setValue_mid2.CallObject(this, new object[1]{arg0}));
                return ret;
            }

            public override bool equals(java.lang.Object arg0) {
                bool ret = equals_mid3.CallBoolean(this, new object[1]{arg0});
                return ret;
            }

            public override java.lang.String toString() {
                java.lang.String ret = new java.lang.String(toString_mid4.CallObject(this, new object[0]));
                return ret;
            }

            public override int hashCode() {
                int ret = hashCode_mid5.CallInt(this, new object[0]);
                return ret;
            }
        }

        /// <summary>
        /// Same layout as SimpleEntry, but the Java class it proxies does not allow its value to be
        /// changed.
        /// </summary>
        public class SimpleImmutableEntry : java.lang.Object, Map_Entry, java.io.Serializable {
            private static readonly JClass clazz;
            private static readonly JConstructor ctor0;
            private static readonly JConstructor ctor1;
            private static readonly JMethod getValue_mid0;
            private static readonly JMethod getKey_mid1;
            private static readonly JMethod setValue_mid2;
            private static readonly JMethod equals_mid3;
            private static readonly JMethod toString_mid4;
            private static readonly JMethod hashCode_mid5;

            static SimpleImmutableEntry() {
                clazz = JClass.ForName("java/util/AbstractMap$SimpleImmutableEntry");
                ctor0 = clazz.GetConstructor("(Ljava/lang/Object;Ljava/lang/Object;)V");
                ctor1 = clazz.GetConstructor("(Ljava/util/Map$Entry;)V");
                getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/lang/Object;");
                getKey_mid1 = clazz.GetMethod("getKey", "()Ljava/lang/Object;");
                setValue_mid2 = clazz.GetMethod("setValue", "(Ljava/lang/Object;)Ljava/lang/Object;");
                equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
                toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
            }

            public SimpleImmutableEntry(java.lang.Object arg0, java.lang.Object arg1) : base(ctor0, new object[]{arg0, arg1}) {}

            /// <summary>
            /// Takes the key and value from the given entry at construction time.
            /// </summary>
            public SimpleImmutableEntry(Map_Entry arg0) : base(ctor1, new object[]{arg0}) {}

            protected SimpleImmutableEntry(JConstructor ctr, params object[] args) : base(ctr, args) {}

            public SimpleImmutableEntry(JObject other) : base(other) {}

            public static JClass JClass {
                get {
                    return clazz;
                }
            }

            public virtual java.lang.Object getValue() {
                java.lang.Object ret = new java.lang.Object(getValue_mid0.CallObject(this, new object[0]));
                return ret;
            }

            public virtual java.lang.Object getKey() {
                java.lang.Object ret = new java.lang.Object(getKey_mid1.CallObject(this, new object[0]));
                return ret;
            }

            /// <summary>
            /// Resolved and forwarded like the other methods, but the Java class rejects the change
            /// with an UnsupportedOperationException, so the entry keeps its value.
            /// </summary>
            public virtual java.lang.Object setValue(java.lang.Object arg0) {
                java.lang.Object ret = new java.lang.Object(setValue_mid2.CallObject(this, new object[1]{arg0}));
                return ret;
            }

            public override bool equals(java.lang.Object arg0) {
                bool ret = equals_mid3.CallBoolean(this, new object[1]{arg0});
                return ret;
            }

            public override java.lang.String toString() {
                java.lang.String ret = new java.lang.String(toString_mid4.CallObject(this, new object[0]));
                return ret;
            }

            public override int hashCode() {
                int ret = hashCode_mid5.CallInt(this, new object[0]);
                return ret;
            }
        }
    }
}
