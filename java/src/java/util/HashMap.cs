/*
 * Exposes the Java java.util.HashMap to C# through JNI. The static constructor resolves the Java
 * class once and caches a handle for each constructor and method by its JNI descriptor. Each C#
 * constructor passes one of those constructor handles, with its arguments boxed, to the base
 * class. Each instance method forwards to its cached handle on this object. Java references that
 * come back are wrapped in new C# objects, while booleans and ints come back as plain values.
 */
using Caffeine.Jni;

namespace java.util
{
    public class HashMap : global::java.util.AbstractMap, global::java.util.Map, global::java.lang.Cloneable, global::java.io.Serializable
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JConstructor ctor2;
        static readonly JConstructor ctor3;
        static readonly JMethod clone_mid0;
        static readonly JMethod remove_mid1;
        static readonly JMethod get_mid2;
        static readonly JMethod put_mid3;
        static readonly JMethod values_mid4;
        static readonly JMethod clear_mid5;
        static readonly JMethod isEmpty_mid6;
        static readonly JMethod size_mid7;
        static readonly JMethod entrySet_mid8;
        static readonly JMethod putAll_mid9;
        static readonly JMethod keySet_mid10;
        static readonly JMethod containsKey_mid11;
        static readonly JMethod containsValue_mid12;

        /// <summary>
        /// Runs once before the type is first used, so calls reuse these handles instead of looking
        /// them up each time. If any lookup throws, C# reports a TypeInitializationException and
        /// the type stays unusable.
        /// </summary>
        static HashMap()
        {
            clazz = JClass.ForName("java/util/HashMap");
            // Descriptors use JNI signature syntax: "(Ljava/util/Map;)V" takes a Map and returns
            // void, "(I)V" takes an int, and "(IF)V" takes an int then a float.
            ctor0 = clazz.GetConstructor("(Ljava/util/Map;)V");
            ctor1 = clazz.GetConstructor("()V");
            ctor2 = clazz.GetConstructor("(I)V");
            ctor3 = clazz.GetConstructor("(IF)V");
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
            get_mid2 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
            put_mid3 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
            values_mid4 = clazz.GetMethod("values", "()Ljava/util/Collection;");
            clear_mid5 = clazz.GetMethod("clear", "()V");
            isEmpty_mid6 = clazz.GetMethod("isEmpty", "()Z");
            size_mid7 = clazz.GetMethod("size", "()I");
            entrySet_mid8 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
            putAll_mid9 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
            keySet_mid10 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
            containsKey_mid11 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
            containsValue_mid12 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
        }

        public HashMap(global::java.util.Map arg0)
            : base(ctor0, new object[] { arg0 })
        {

        }

        public HashMap()
            : base(ctor1, new object[] { })
        {

        }

        public HashMap(int arg0)
            : base(ctor2, new object[] { (object)arg0 })
        {

        }

        /// <summary>
        /// Arguments are boxed in the order of the (IF)V descriptor, the int first and then the
        /// float, so they line up with ctor3.
        /// </summary>
        public HashMap(int arg0, float arg1)
            : base(ctor3, new object[] { (object)arg0, (object)arg1 })
        {

        }

        /// <summary>
        /// Lets a subclass pass its own constructor handle. LinkedHashMap does this, so the Java
        /// object built is a LinkedHashMap while the C# base chain still runs.
        /// </summary>
        protected HashMap(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        /// <summary>
        /// Wraps an existing Java object reference instead of constructing a new Java map.
        /// </summary>
        public HashMap(JObject other) : base(other)
        {
        }

        public static JClass JClass { get { return clazz; } }
        public virtual global::java.lang.Object clone()
        {
            // The Java clone returns Object, so the result is wrapped as a plain java.lang.Object
            // rather than as a HashMap.
            var __ret = new global::java.lang.Object(clone_mid0.CallObject(this));
            return __ret;
        }
        public override global::java.lang.Object remove(global::java.lang.Object arg0)
        {
            var __ret = new global::java.lang.Object(remove_mid1.CallObject(this, arg0));
            return __ret;
        }
        public override global::java.lang.Object get(global::java.lang.Object arg0)
        {
            var __ret = new global::java.lang.Object(get_mid2.CallObject(this, arg0));
            return __ret;
        }
        public override global::java.lang.Object put(global::java.lang.Object arg0, global::java.lang.Object arg1)
        {
            // The Java put returns the value previously mapped to the key, or null if there was
            // none, and that result is wrapped as java.lang.Object.
            var __ret = new global::java.lang.Object(put_mid3.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override global::java.util.Collection values()
        {
            // values() is typed as the Java Collection interface, so the returned reference is
            // wrapped in CollectionJNIImpl.
            var __ret = new global::java.util.CollectionJNIImpl(values_mid4.CallObject(this));
            return __ret;
        }
        public override void clear()
        {
            clear_mid5.CallVoid(this);
        }
        public override bool isEmpty()
        {
            bool __ret = isEmpty_mid6.CallBoolean(this);
            return __ret;
        }
        public override int size()
        {
            int __ret = size_mid7.CallInt(this);
            return __ret;
        }
        public override global::java.util.Set entrySet()
        {
            // entrySet and keySet both return Java Set references, which are wrapped in
            // SetJNIImpl.
            var __ret = new global::java.util.SetJNIImpl(entrySet_mid8.CallObject(this));
            return __ret;
        }
        public override void putAll(global::java.util.Map arg0)
        {
            putAll_mid9.CallVoid(this, arg0);
        }
        public override global::java.util.Set keySet()
        {
            var __ret = new global::java.util.SetJNIImpl(keySet_mid10.CallObject(this));
            return __ret;
        }
        public override bool containsKey(global::java.lang.Object arg0)
        {
            bool __ret = containsKey_mid11.CallBoolean(this, arg0);
            return __ret;
        }
        public override bool containsValue(global::java.lang.Object arg0)
        {
            bool __ret = containsValue_mid12.CallBoolean(this, arg0);
            return __ret;
        }
    }
}
