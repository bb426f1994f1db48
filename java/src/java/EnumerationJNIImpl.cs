/*
 * Adapts any Java object that implements the enumeration interface to the C# interface of the same
 * name. The method handles are resolved once against the interface in the static constructor, and
 * each call forwards to the wrapped object.
 */
using Caffeine;
using Caffeine.Jni;

namespace java
{
    namespace util
    {
        public sealed class EnumerationJNIImpl : java.lang.Object, java.util.Enumeration
        {
            private static readonly JClass clazz;
            private static readonly JMethod hasMoreElements_mid0;
            private static readonly JMethod nextElement_mid1;
            
            static EnumerationJNIImpl()
            {
                clazz = JClass.ForName("java/util/Enumeration");
                hasMoreElements_mid0 = clazz.GetMethod("hasMoreElements", "()Z");
                nextElement_mid1 = clazz.GetMethod("nextElement", "()Ljava/lang/Object;");
                return;
            }
            
            public EnumerationJNIImpl(JObject other) : base(other)
            {
                return;
            }
            public static JClass JClass
            {
                get
                {
                    return clazz;
                }
            }
            
            public bool hasMoreElements()
            {
                bool _ret = hasMoreElements_mid0.CallBoolean(this);
                return _ret;
            }
            
            public java.lang.Object nextElement()
            {
                // Call this only after hasMoreElements returns true, because with nothing left the
                // Java side throws. The element is wrapped as a base object whatever its Java
                // class, since the descriptor returns Object.
                java.lang.Object _ret = new java.lang.Object(nextElement_mid1.CallObject(this));
                return _ret;
            }
        }
    }
}
