/*
 * Wraps any Java object that implements the nested interface WatchEvent.Kind. The static
 * constructor resolves name and type once. Each C# method calls its Java counterpart on the
 * wrapped object and wraps the result in a new C# String or Class.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file
{    
    public sealed class WatchEvent_KindJNIImpl : java.lang.Object, WatchEvent_Kind
    {
        private static readonly JClass clazz;
        private static readonly JMethod name_mid0;
        private static readonly JMethod type_mid1;
        
        static WatchEvent_KindJNIImpl()
        {   
            // "$" is how JNI names the nested interface Kind inside WatchEvent.
            clazz = JClass.ForName("java/nio/file/WatchEvent$Kind");
            
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            type_mid1 = clazz.GetMethod("type", "()Ljava/lang/Class;");
        }

        public WatchEvent_KindJNIImpl(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        public java.lang.String name(){
            global::java.lang.String __ret = new global::java.lang.String(name_mid0.CallObject(this, new object[] {
                }));
            return __ret;
        }
        
        /// <summary>
        /// Returns the Java Class object declared by the kind, wrapped in a new C# java.lang.Class
        /// on each call.
        /// </summary>
        public java.lang.Class type(){
            global::java.lang.Class __ret = new global::java.lang.Class(type_mid1.CallObject(this, new object[] {
                }));
            return __ret;
        }
    }
}
