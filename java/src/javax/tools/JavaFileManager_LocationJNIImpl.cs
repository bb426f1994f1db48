/*
 * Wraps a Java object that implements the nested JavaFileManager.Location interface so C# code can
 * call its two methods through JNI. The class and both method IDs are resolved once in the static
 * constructor, and each instance method forwards to them with the wrapped object as the receiver.
 */
namespace javax.tools {
    using System;
    using Caffeine.Jni;
    
    public sealed class JavaFileManager_LocationJNIImpl : global::java.lang.Object, global::javax.tools.JavaFileManager_Location {
        private static readonly JClass clazz;
        private static readonly JMethod getName_mid0;
        private static readonly JMethod isOutputLocation_mid1;
        static JavaFileManager_LocationJNIImpl() {
            clazz = JClass.ForName("javax/tools/JavaFileManager$Location");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            // The descriptor ()Z declares a boolean return, which is why isOutputLocation reads
            // the result with CallBoolean.
            isOutputLocation_mid1 = clazz.GetMethod("isOutputLocation", "()Z");
        }
        public JavaFileManager_LocationJNIImpl(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public global::java.lang.String getName() {
            return new global::java.lang.String(getName_mid0.CallObject(this));
        }
        public bool isOutputLocation() {
            return isOutputLocation_mid1.CallBoolean(this);
        }
    }
}
