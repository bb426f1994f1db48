/*
 * Gives C# access to a Java Source object's system ID through JNI. Both accessors run through
 * method IDs fetched once in the static constructor, so each call costs one JNI call and no
 * further lookup.
 */
using System;
using Caffeine.Jni;
namespace javax.xml.transform {
    public sealed class SourceJNIImpl : java.lang.Object, Source {
        static readonly JClass clazz;
        static readonly JMethod getSystemId_mid0;
        static readonly JMethod setSystemId_mid1;
        static SourceJNIImpl() {
            clazz = JClass.ForName("javax/xml/transform/Source");
            getSystemId_mid0 = clazz.GetMethod("getSystemId","()Ljava/lang/String;");
            setSystemId_mid1 = clazz.GetMethod("setSystemId","(Ljava/lang/String;)V");
        }
        public SourceJNIImpl(JObject other)
        : base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public java.lang.String getSystemId() {
            // The returned reference is wrapped in a new java.lang.String on every call, and no
            // value is cached on the C# side.
            java.lang.String __return = new java.lang.String(getSystemId_mid0.CallObject(this));
            return __return;
        }
        public void setSystemId(java.lang.String arg0) {
            // The string goes to Java as the single String parameter that the descriptor declares.
            setSystemId_mid1.CallVoid(this, arg0);
        }
    }
}
