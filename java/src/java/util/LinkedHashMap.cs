/*
 * Exposes the Java java.util.LinkedHashMap through JNI, on top of the HashMap wrapper. Its static
 * constructor caches handles looked up on java/util/LinkedHashMap. Every C# constructor routes
 * through HashMap's protected constructor with one of those handles, so the Java object created is
 * a LinkedHashMap. Only get, clear and containsValue are overridden with LinkedHashMap handles.
 * The other map methods are inherited and call handles looked up on java/util/HashMap.
 */
using Caffeine.Jni;

namespace java.util
{
    public class LinkedHashMap : global::java.util.HashMap, global::java.util.Map
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JConstructor ctor2;
        static readonly JConstructor ctor3;
        static readonly JConstructor ctor4;
        static readonly JMethod get_mid0;
        static readonly JMethod clear_mid1;
        static readonly JMethod containsValue_mid2;

        static LinkedHashMap()
        {
            clazz = JClass.ForName("java/util/LinkedHashMap");
            ctor0 = clazz.GetConstructor("(IFZ)V");
            ctor1 = clazz.GetConstructor("(Ljava/util/Map;)V");
            ctor2 = clazz.GetConstructor("()V");
            ctor3 = clazz.GetConstructor("(I)V");
            ctor4 = clazz.GetConstructor("(IF)V");
            get_mid0 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
            clear_mid1 = clazz.GetMethod("clear", "()V");
            containsValue_mid2 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
        }

        /// <summary>
        /// The (IFZ)V constructor takes the initial capacity, the load factor and the access-order
        /// flag. When the flag is true, iteration follows most recent access; when it is false,
        /// iteration follows insertion order.
        /// </summary>
        public LinkedHashMap(int arg0, float arg1, bool arg2)
            : base(ctor0, new object[] { (object)arg0, (object)arg1, (object)arg2 })
        {

        }

        public LinkedHashMap(global::java.util.Map arg0)
            : base(ctor1, new object[] { arg0 })
        {

        }

        public LinkedHashMap()
            : base(ctor2, new object[] { })
        {

        }

        public LinkedHashMap(int arg0)
            : base(ctor3, new object[] { (object)arg0 })
        {

        }

        public LinkedHashMap(int arg0, float arg1)
            : base(ctor4, new object[] { (object)arg0, (object)arg1 })
        {

        }

        protected LinkedHashMap(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        public LinkedHashMap(JObject other) : base(other)
        {
        }

        public static JClass JClass { get { return clazz; } }
        public override global::java.lang.Object get(global::java.lang.Object arg0)
        {
            // On an access-ordered map, the Java get also moves the found entry to the end of the
            // iteration order, so this call can change what keySet and entrySet return next.
            var __ret = new global::java.lang.Object(get_mid0.CallObject(this, arg0));
            return __ret;
        }
        public override void clear()
        {
            clear_mid1.CallVoid(this);
        }
        public override bool containsValue(global::java.lang.Object arg0)
        {
            bool __ret = containsValue_mid2.CallBoolean(this, arg0);
            return __ret;
        }
    }
}
