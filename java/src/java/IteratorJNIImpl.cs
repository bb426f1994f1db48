/*
 * Adapts any Java object that implements the iterator interface to the C# interface of the same
 * name. Each call is forwarded through a method handle resolved once against the interface in the
 * static constructor.
 */
using Caffeine;
using Caffeine.Jni;

namespace java
{
    namespace util
    {
        public sealed class IteratorJNIImpl : java.lang.Object, java.util.Iterator
        {
            private static readonly JClass clazz;
            private static readonly JMethod remove_mid0;
            private static readonly JMethod hasNext_mid1;
            private static readonly JMethod next_mid2;
            
            static IteratorJNIImpl()
            {
                clazz = JClass.ForName("java/util/Iterator");
                remove_mid0 = clazz.GetMethod("remove", "()V");
                hasNext_mid1 = clazz.GetMethod("hasNext", "()Z");
                next_mid2 = clazz.GetMethod("next", "()Ljava/lang/Object;");
                return;
            }
            
            public IteratorJNIImpl(JObject other) : base(other)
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
            
            /// <summary>
            /// Removes the element that next returned last, so it is valid at most once per next
            /// call. Iterators that do not support removal throw on the Java side.
            /// </summary>
            public void remove()
            {
                remove_mid0.CallVoid(this);
                return;
            }
            
            public bool hasNext()
            {
                bool _ret = hasNext_mid1.CallBoolean(this);
                return _ret;
            }
            
            /// <summary>
            /// Check hasNext first, because past the end the Java side throws. The element is
            /// wrapped as a base object whatever its Java class.
            /// </summary>
            public java.lang.Object next()
            {
                java.lang.Object _ret = new java.lang.Object(next_mid2.CallObject(this));
                return _ret;
            }
        }
    }
}
