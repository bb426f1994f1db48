/*
 * Exposes a Java DOMLocator object to C# code through JNI: the interface lists the location
 * queries, and the sealed wrapper forwards each one to the Java object it was built from. The Java
 * class and its six method handles are resolved once in the static constructor and then reused by
 * every call. Each getter is therefore a single JNI call on this object. Primitive results are
 * returned as they come back, and object results are wrapped in new C# wrapper objects.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom
{
    /// <summary>
    /// Java class <c>org.w3c.dom.DOMLocator</c>.
    /// </summary>
    public interface DOMLocator
    {
        int getLineNumber();

        int getColumnNumber();

        int getByteOffset();

        Node getRelatedNode();

        java.lang.String getUri();

        int getUtf16Offset();
    }


    /// <summary>
    /// JNI wrapper for Java class <c>org.w3c.dom.DOMLocator</c>.
    /// </summary>
    public sealed class DOMLocatorJNIImpl : java.lang.Object, DOMLocator
    {
        private static readonly JClass clazz;
        private static readonly JMethod getLineNumber_mid0;
        private static readonly JMethod getColumnNumber_mid1;
        private static readonly JMethod getByteOffset_mid2;
        private static readonly JMethod getRelatedNode_mid3;
        private static readonly JMethod getUri_mid4;
        private static readonly JMethod getUtf16Offset_mid5;

        static DOMLocatorJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/DOMLocator");
            // The class name uses JNI's slash-separated form, and each descriptor gives the
            // parameter and return types: "()I" means no arguments and an int result. A descriptor
            // must match the Java signature exactly, or the lookup cannot find the method.
            getLineNumber_mid0 = clazz.GetMethod("getLineNumber", "()I");
            getColumnNumber_mid1 = clazz.GetMethod("getColumnNumber", "()I");
            getByteOffset_mid2 = clazz.GetMethod("getByteOffset", "()I");
            // Object-returning methods carry the full class descriptor of their result, here
            // "Lorg/w3c/dom/Node;".
            getRelatedNode_mid3 = clazz.GetMethod("getRelatedNode", "()Lorg/w3c/dom/Node;");
            getUri_mid4 = clazz.GetMethod("getUri", "()Ljava/lang/String;");
            getUtf16Offset_mid5 = clazz.GetMethod("getUtf16Offset", "()I");
        }

        /// <summary>Creates a wrapper from an existing JNI object.</summary>
        public DOMLocatorJNIImpl(JObject other) : base(other) { }

        /// <summary>Java class object for this wrapper.</summary>
        public new static JClass JClass { get { return clazz; } }

        public int getLineNumber()
        {
            int ret_val = getLineNumber_mid0.CallInt(this);
            return ret_val;
        }

        public int getColumnNumber()
        {
            int ret_val = getColumnNumber_mid1.CallInt(this);
            return ret_val;
        }

        public int getByteOffset()
        {
            int ret_val = getByteOffset_mid2.CallInt(this);
            return ret_val;
        }

        public org.w3c.dom.Node getRelatedNode()
        {
            // Each call builds a new NodeJNIImpl around the returned reference, so two calls give
            // two distinct C# wrapper objects.
            var ret_val = new org.w3c.dom.NodeJNIImpl(getRelatedNode_mid3.CallObject(this));
            return ret_val;
        }

        public java.lang.String getUri()
        {
            // The Java string reference is wrapped in java.lang.String, not converted to a .NET
            // string.
            var ret_val = new java.lang.String(getUri_mid4.CallObject(this));
            return ret_val;
        }

        public int getUtf16Offset()
        {
            int ret_val = getUtf16Offset_mid5.CallInt(this);
            return ret_val;
        }
    }
}
