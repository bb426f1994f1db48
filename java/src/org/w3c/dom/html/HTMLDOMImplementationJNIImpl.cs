/*
 * Lets C# create HTML and XML documents and query features through a Java HTMLDOMImplementation
 * over JNI. The static constructor resolves five method handles once. Each method passes its
 * arguments straight to Java and wraps any object result in the JNI wrapper for its declared type.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
    public unsafe sealed class HTMLDOMImplementationJNIImpl : java.lang.Object, HTMLDOMImplementation
    {
        private readonly static JClass clazz;
        private readonly static JMethod createHTMLDocument_mid0, createDocument_mid1, createDocumentType_mid2, hasFeature_mid3, getFeature_mid4;

        static HTMLDOMImplementationJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/html/HTMLDOMImplementation");
            createHTMLDocument_mid0 = clazz.GetMethod("createHTMLDocument", "(Ljava/lang/String;)Lorg/w3c/dom/html/HTMLDocument;");
            createDocument_mid1 = clazz.GetMethod("createDocument", "(Ljava/lang/String;Ljava/lang/String;Lorg/w3c/dom/DocumentType;)Lorg/w3c/dom/Document;");
            createDocumentType_mid2 = clazz.GetMethod("createDocumentType", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/DocumentType;");
            hasFeature_mid3 = clazz.GetMethod("hasFeature", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getFeature_mid4 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        }

        public HTMLDOMImplementationJNIImpl(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public HTMLDocument createHTMLDocument(java.lang.String arg0)
        {
            // Returns the HTML-specific wrapper, unlike createDocument, which yields the general
            // DocumentJNIImpl.
            return new HTMLDocumentJNIImpl(createHTMLDocument_mid0.CallObject(this, arg0));
        }

        public Document createDocument(java.lang.String arg0, java.lang.String arg1, DocumentType arg2)
        {
            return new DocumentJNIImpl(createDocument_mid1.CallObject(this, arg0, arg1, arg2));
        }

        public DocumentType createDocumentType(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            // Creates the Java DocumentType, which can then be passed as arg2 of createDocument.
            return new DocumentTypeJNIImpl(createDocumentType_mid2.CallObject(this, arg0, arg1, arg2));
        }

        public bool hasFeature(java.lang.String arg0, java.lang.String arg1)
        {
            // The Z in the descriptor is a Java boolean, which is returned directly as a C# bool.
            return hasFeature_mid3.CallBoolean(this, arg0, arg1);
        }

        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            // The feature object is wrapped only as java.lang.Object, so callers must wrap it
            // again as the specific type they expect.
            return new java.lang.Object(getFeature_mid4.CallObject(this, arg0, arg1));
        }
    }
}
