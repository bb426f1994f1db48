/*
 * Forwards Java SourceLocator queries through JNI: the static constructor caches the interface
 * class and four method handles once, and each method invokes its handle on the wrapped object.
 * Integer results return directly, while string results are wrapped in a new java.lang.String on
 * every call.
 */
namespace javax.xml.transform {
    using System;
    using Caffeine.Jni;

    public sealed class SourceLocatorJNIImpl : java.lang.Object, SourceLocator {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getLineNumber_mid0;
        private static readonly Caffeine.Jni.JMethod getPublicId_mid1;
        private static readonly Caffeine.Jni.JMethod getSystemId_mid2;
        private static readonly Caffeine.Jni.JMethod getColumnNumber_mid3;

        /// <summary>
        /// The descriptors "()I" and "()Ljava/lang/String;" decide the pairing of CallInt with the
        /// line and column getters and of CallObject with the id getters.
        /// </summary>
        static SourceLocatorJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("javax/xml/transform/SourceLocator");
            getLineNumber_mid0 = clazz.GetMethod("getLineNumber", "()I");
            getPublicId_mid1 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
            getSystemId_mid2 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            getColumnNumber_mid3 = clazz.GetMethod("getColumnNumber", "()I");
        }

        public SourceLocatorJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public int getLineNumber() {
            int _result = getLineNumber_mid0.CallInt(this);
            return _result;
        }

        public java.lang.String getPublicId() {
            // Builds a new java.lang.String wrapper around the returned reference on each call.
            java.lang.String _result = new java.lang.String(getPublicId_mid1.CallObject(this));
            return _result;
        }

        public java.lang.String getSystemId() {
            java.lang.String _result = new java.lang.String(getSystemId_mid2.CallObject(this));
            return _result;
        }

        public int getColumnNumber() {
            int _result = getColumnNumber_mid3.CallInt(this);
            return _result;
        }
    }
}
