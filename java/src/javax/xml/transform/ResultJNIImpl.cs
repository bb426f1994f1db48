/*
 * Wraps a Java Result object and forwards getSystemId and setSystemId to it over JNI. The method
 * IDs are resolved once per type in the static constructor and shared by every instance.
 */
using System;
using Caffeine.Jni;
namespace javax.xml.transform {
    public sealed class ResultJNIImpl : java.lang.Object, Result {
        static readonly JClass clazz;
        static readonly JMethod getSystemId_mid0;
        static readonly JMethod setSystemId_mid1;
        /// <summary>
        /// If any lookup here throws, the type initializer fails, and every later use of this class
        /// fails as well.
        /// </summary>
        static ResultJNIImpl() {
            clazz = JClass.ForName("javax/xml/transform/Result");
            getSystemId_mid0 = clazz.GetMethod("getSystemId","()Ljava/lang/String;");
            setSystemId_mid1 = clazz.GetMethod("setSystemId","(Ljava/lang/String;)V");
        }
        public ResultJNIImpl(JObject other)
        : base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public java.lang.String getSystemId() {
            // Each call builds a new java.lang.String wrapper around the returned reference, so
            // two calls never give the same C# object.
            java.lang.String __return = new java.lang.String(getSystemId_mid0.CallObject(this));
            return __return;
        }
        public void setSystemId(java.lang.String arg0) {
            setSystemId_mid1.CallVoid(this, arg0);
        }
    }
}
