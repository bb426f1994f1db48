/*
 * Wraps a Java DOMImplementation object so C# code can create documents and document types and
 * query features through JNI. The static constructor resolves the Java interface and its four
 * methods once. Each instance method then calls the matching JMethod on the wrapped object. Object
 * results are wrapped in a new JNI wrapper such as DocumentJNIImpl, while boolean results come
 * back unwrapped.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom {
    public sealed class DOMImplementationJNIImpl :  java.lang.Object, org.w3c.dom.DOMImplementation {
        private static readonly JClass clazz;
        private static readonly JMethod createDocument_mid0;
        private static readonly JMethod createDocumentType_mid1;
        private static readonly JMethod hasFeature_mid2;
        private static readonly JMethod getFeature_mid3;
        /// <summary>
        /// Runs once before the type is first used. clazz must be set first because every GetMethod
        /// call is made on it. Each descriptor is a JNI signature: for example
        /// "(Ljava/lang/String;Ljava/lang/String;)Z" takes two strings and returns a boolean.
        /// </summary>
        static DOMImplementationJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/DOMImplementation");
            createDocument_mid0 = clazz.GetMethod("createDocument", "(Ljava/lang/String;Ljava/lang/String;Lorg/w3c/dom/DocumentType;)Lorg/w3c/dom/Document;");
            createDocumentType_mid1 = clazz.GetMethod("createDocumentType", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/DocumentType;");
            hasFeature_mid2 = clazz.GetMethod("hasFeature", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getFeature_mid3 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        }
        /// <summary>
        /// This is the only constructor, so an instance always wraps a Java reference obtained
        /// elsewhere.
        /// </summary>
        public DOMImplementationJNIImpl (JObject other) : base(other) {
            return;
        }
        public static JClass JClass { 
            get {
                return clazz;
            }
        }
        /// <summary>
        /// The three arguments are passed in descriptor order (String, String, DocumentType). The
        /// result comes back as a new DocumentJNIImpl behind the Document interface.
        /// </summary>
        public org.w3c.dom.Document createDocument (java.lang.String arg0, java.lang.String arg1, org.w3c.dom.DocumentType arg2) {
            org.w3c.dom.DocumentJNIImpl ret = new org.w3c.dom.DocumentJNIImpl(createDocument_mid0.CallObject(this, arg0, arg1, arg2));
            return ret;
        }
        public org.w3c.dom.DocumentType createDocumentType (java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            org.w3c.dom.DocumentTypeJNIImpl ret = new org.w3c.dom.DocumentTypeJNIImpl(createDocumentType_mid1.CallObject(this, arg0, arg1, arg2));
            return ret;
        }
        /// <summary>
        /// CallBoolean returns the primitive directly, so no wrapper object is created.
        /// </summary>
        public bool hasFeature (java.lang.String arg0, java.lang.String arg1) {
            bool ret = hasFeature_mid2.CallBoolean(this, arg0, arg1);
            return ret;
        }
        /// <summary>
        /// The feature object is wrapped only as a plain java.lang.Object, not as any more specific
        /// wrapper type.
        /// </summary>
        public java.lang.Object getFeature (java.lang.String arg0, java.lang.String arg1) {
            java.lang.Object ret = new java.lang.Object(getFeature_mid3.CallObject(this, arg0, arg1));
            return ret;
        }
    }
}
