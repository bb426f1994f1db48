using System;
using Caffeine.Jni;

namespace org.w3c.dom
{
    /// <summary>
    /// Java class <c>org.w3c.dom.DOMErrorHandler</c>.
    /// </summary>
    public interface DOMErrorHandler
    {
        bool handleError(org.w3c.dom.DOMError arg0);
    }


    /// <summary>
    /// JNI wrapper for Java class <c>org.w3c.dom.DOMErrorHandler</c>.
    /// </summary>
    public sealed class DOMErrorHandlerJNIImpl : java.lang.Object, DOMErrorHandler
    {
        private static readonly JClass clazz;
        private static readonly JMethod handleError_mid0;

        /// <summary>
        /// The only method bound is handleError, whose descriptor takes a DOMError and returns a
        /// boolean.
        /// </summary>
        static DOMErrorHandlerJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/DOMErrorHandler");
            handleError_mid0 = clazz.GetMethod("handleError", "(Lorg/w3c/dom/DOMError;)Z");
        }

        /// <summary>Creates a wrapper from an existing JNI object.</summary>
        public DOMErrorHandlerJNIImpl(JObject other) : base(other) { }

        /// <summary>Java class object for this wrapper.</summary>
        public new static JClass JClass { get { return clazz; } }

        public bool handleError(org.w3c.dom.DOMError arg0)
        {
            // The boolean returned by the Java handler is passed back unchanged to the caller.
            bool ret_val = handleError_mid0.CallBoolean(this, arg0);
            return ret_val;
        }
    }
}
