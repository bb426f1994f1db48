/*
 * Wraps a Java DOMLocator and forwards its five getters over JNI. The static constructor resolves
 * the class and one method ID per getter, and all instances share them. Integer results return
 * directly, while object results are wrapped in new C# objects on each call.
 */
using System;
using Caffeine.Jni;
namespace javax.xml.transform.dom {
    public sealed class DOMLocatorJNIImpl : java.lang.Object, DOMLocator, SourceLocator {
        static readonly JClass clazz;
        static readonly JMethod getOriginatingNode_mid0;
        static readonly JMethod getLineNumber_mid1;
        static readonly JMethod getPublicId_mid2;
        static readonly JMethod getSystemId_mid3;
        static readonly JMethod getColumnNumber_mid4;
        /// <summary>
        /// All five method IDs are resolved against this one DOMLocator class handle, so every name
        /// and descriptor pair must be found on that class.
        /// </summary>
        static DOMLocatorJNIImpl() {
            clazz = JClass.ForName("javax/xml/transform/dom/DOMLocator");
            getOriginatingNode_mid0 = clazz.GetMethod("getOriginatingNode","()Lorg/w3c/dom/Node;");
            getLineNumber_mid1 = clazz.GetMethod("getLineNumber","()I");
            getPublicId_mid2 = clazz.GetMethod("getPublicId","()Ljava/lang/String;");
            getSystemId_mid3 = clazz.GetMethod("getSystemId","()Ljava/lang/String;");
            getColumnNumber_mid4 = clazz.GetMethod("getColumnNumber","()I");
        }
        public DOMLocatorJNIImpl(JObject other)
        : base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public org.w3c.dom.Node getOriginatingNode() {
            // Always returns a new NodeJNIImpl, whose C# type follows the declared return type
            // rather than the kind of node the Java side holds.
            org.w3c.dom.NodeJNIImpl __return = new org.w3c.dom.NodeJNIImpl(getOriginatingNode_mid0.CallObject(this));
            return __return;
        }
        public int getLineNumber() {
            int __return = getLineNumber_mid1.CallInt(this);
            return __return;
        }
        public java.lang.String getPublicId() {
            java.lang.String __return = new java.lang.String(getPublicId_mid2.CallObject(this));
            return __return;
        }
        public java.lang.String getSystemId() {
            java.lang.String __return = new java.lang.String(getSystemId_mid3.CallObject(this));
            return __return;
        }
        public int getColumnNumber() {
            int __return = getColumnNumber_mid4.CallInt(this);
            return __return;
        }
    }
}
