/*
 * Forwards the CSS-extended DOM implementation interface to a Java object through JNI. The static
 * constructor resolves the Java interface and its five method handles once. Each method passes its
 * arguments in descriptor order and wraps any object result in the matching C# wrapper, such as
 * CSSStyleSheetJNIImpl or DocumentJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.css
{
    /// <summary>
    /// Implements both DOMImplementationCSS and the base DOMImplementation, so the inherited Java
    /// members are resolved and forwarded here as well.
    /// </summary>
    public sealed class DOMImplementationCSSJNIImpl : java.lang.Object, DOMImplementationCSS, global::org.w3c.dom.DOMImplementation
    {
        /// <summary>
        /// Class and method handles shared by all instances, set only in the static constructor.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JMethod createCSSStyleSheet_mid0;
        private static readonly JMethod createDocument_mid1;
        private static readonly JMethod createDocumentType_mid2;
        private static readonly JMethod hasFeature_mid3;
        private static readonly JMethod getFeature_mid4;
        public DOMImplementationCSSJNIImpl(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        static DOMImplementationCSSJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/css/DOMImplementationCSS");
            // Takes two Strings and returns a CSSStyleSheet. The descriptor must match the Java
            // declaration exactly, or the JNI method lookup fails.
            createCSSStyleSheet_mid0 = clazz.GetMethod("createCSSStyleSheet", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/css/CSSStyleSheet;");
            createDocument_mid1 = clazz.GetMethod("createDocument", "(Ljava/lang/String;Ljava/lang/String;Lorg/w3c/dom/DocumentType;)Lorg/w3c/dom/Document;");
            createDocumentType_mid2 = clazz.GetMethod("createDocumentType", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/DocumentType;");
            hasFeature_mid3 = clazz.GetMethod("hasFeature", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getFeature_mid4 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        }
        public global::org.w3c.dom.css.CSSStyleSheet createCSSStyleSheet(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            var retVal = new global::org.w3c.dom.css.CSSStyleSheetJNIImpl(createCSSStyleSheet_mid0.CallObject(this, new object[]
            {
                arg0,
                arg1
            }));
            return retVal;
        }
        /// <summary>
        /// Sends three arguments in descriptor order, two Strings and then a DocumentType. A new
        /// DocumentJNIImpl wraps whatever Java returns.
        /// </summary>
        public global::org.w3c.dom.Document createDocument(global::java.lang.String arg0, global::java.lang.String arg1, global::org.w3c.dom.DocumentType arg2)
        {
            var retVal = new global::org.w3c.dom.DocumentJNIImpl(createDocument_mid1.CallObject(this, new object[]
            {
                arg0,
                arg1,
                arg2
            }));
            return retVal;
        }
        public global::org.w3c.dom.DocumentType createDocumentType(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2)
        {
            var retVal = new global::org.w3c.dom.DocumentTypeJNIImpl(createDocumentType_mid2.CallObject(this, new object[]
            {
                arg0,
                arg1,
                arg2
            }));
            return retVal;
        }
        /// <summary>
        /// The boolean answer comes back directly through CallBoolean, with no wrapper.
        /// </summary>
        public bool hasFeature(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            var retVal = hasFeature_mid3.CallBoolean(this, new object[]
            {
                arg0,
                arg1
            });
            return retVal;
        }
        /// <summary>
        /// The result is wrapped as a plain java.lang.Object because the descriptor promises only
        /// Object.
        /// </summary>
        public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            var retVal = new global::java.lang.Object(getFeature_mid4.CallObject(this, new object[]
            {
                arg0,
                arg1
            }));
            return retVal;
        }
    }
}
