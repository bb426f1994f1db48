/*
 * Wraps any Java object that implements java/nio/file/WatchEvent. The static constructor resolves
 * context, count and kind once. Each C# method calls its Java method on the wrapped object, and
 * object results are wrapped in new C# objects.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file
{    
    public sealed class WatchEventJNIImpl : java.lang.Object, WatchEvent
    {
        private static readonly JClass clazz;
        private static readonly JMethod context_mid0;
        private static readonly JMethod count_mid1;
        private static readonly JMethod kind_mid2;
        
        static WatchEventJNIImpl()
        {   
            clazz = JClass.ForName("java/nio/file/WatchEvent");
            
            context_mid0 = clazz.GetMethod("context", "()Ljava/lang/Object;");
            count_mid1 = clazz.GetMethod("count", "()I");
            // The "$" in "WatchEvent$Kind" is how JNI names the nested type Kind inside
            // WatchEvent.
            kind_mid2 = clazz.GetMethod("kind", "()Ljava/nio/file/WatchEvent$Kind;");
        }

        public WatchEventJNIImpl(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        /// <summary>
        /// The descriptor declares Object, so the context comes back only as a plain
        /// java.lang.Object wrapper with no more specific type.
        /// </summary>
        public global::java.lang.Object context(){
            global::java.lang.Object __ret = new global::java.lang.Object(context_mid0.CallObject(this, new object[] {
                }));
            return __ret;
        }
        
        /// <summary>
        /// Returns the Java int unchanged.
        /// </summary>
        public int count(){
            int __ret = count_mid1.CallInt(this, new object[] {
                });
            return __ret;
        }
        
        /// <summary>
        /// WatchEvent_Kind is an interface on the C# side, so the returned Java object is wrapped
        /// in the concrete WatchEvent_KindJNIImpl.
        /// </summary>
        public WatchEvent_Kind kind(){
            global::java.nio.file.WatchEvent_Kind __ret = new global::java.nio.file.WatchEvent_KindJNIImpl(kind_mid2.CallObject(this, new object[] {
                }));
            return __ret;
        }
    }
}
