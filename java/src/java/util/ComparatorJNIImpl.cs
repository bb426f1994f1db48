/*
 * Lets C# code call equals and compare on an existing Java Comparator through JNI. The static
 * constructor looks up both method handles once, and each instance method forwards its arguments
 * to the matching handle on the wrapped object.
 */
using Caffeine.Jni;
using System;

namespace java.util
{
    public sealed class ComparatorJNIImpl : java.lang.Object, java.util.Comparator
    {
        private static readonly JClass clazz;
        private static readonly JMethod equals_mid0;
        private static readonly JMethod compare_mid1;
        static ComparatorJNIImpl()
        {
            clazz = JClass.ForName("java/util/Comparator");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            compare_mid1 = clazz.GetMethod("compare", "(Ljava/lang/Object;Ljava/lang/Object;)I");
        }
        public ComparatorJNIImpl(JObject other) : base(other) { }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public bool equals(java.lang.Object arg0)
        {
            bool _returnValue = equals_mid0.CallBoolean(this, arg0);
            return _returnValue;
        }
        public int compare(java.lang.Object arg0, java.lang.Object arg1)
        {
            // The int follows Java's Comparator rule: negative, zero or positive when arg0 is less
            // than, equal to or greater than arg1.
            int _returnValue = compare_mid1.CallInt(this, arg0, arg1);
            return _returnValue;
        }
    }
}
