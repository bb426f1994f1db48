/*
 * Wraps any Java object that implements the nested interface WatchEvent.Modifier. Its single
 * method, name, is resolved once and forwarded to the wrapped object.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file
{    
    public sealed class WatchEvent_ModifierJNIImpl : java.lang.Object, WatchEvent_Modifier
    {
        private static readonly JClass clazz;
        private static readonly JMethod name_mid0;
        
        static WatchEvent_ModifierJNIImpl()
        {   
            // "$" is how JNI names the nested interface Modifier inside WatchEvent.
            clazz = JClass.ForName("java/nio/file/WatchEvent$Modifier");
            
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
        }

        public WatchEvent_ModifierJNIImpl(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        /// <summary>
        /// Each call wraps the returned Java string in a new C# String wrapper.
        /// </summary>
        public java.lang.String name(){
            global::java.lang.String __ret = new global::java.lang.String(name_mid0.CallObject(this, new object[] {
                }));
            return __ret;
        }
    }
}
