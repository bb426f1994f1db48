/*
 * Lets C# use any Java object implementing the SAX org.xml.sax.XMLReader interface: configure
 * features and properties, register or read back the content, DTD, entity and error handlers, and
 * parse a system ID or an InputSource. The static constructor resolves all fourteen method IDs
 * once on the interface by JNI signature. Setters and parse are void calls that forward their
 * arguments. Getters call their ID and wrap the returned reference in a new C# wrapper of the
 * matching JNIImpl or general type.
 */
namespace org.xml.sax {
    using System;
    
    
    public sealed class XMLReaderJNIImpl : java.lang.Object, org.xml.sax.XMLReader {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        static XMLReaderJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/XMLReader");
            // Property and feature methods pair up by name. Their signatures differ in value type:
            // Object for properties and Z, the Java boolean, for features.
            setProperty_mid0 = clazz.GetMethod("setProperty", "(Ljava/lang/String;Ljava/lang/Object;)V");
            getProperty_mid1 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
            parse_mid2 = clazz.GetMethod("parse", "(Ljava/lang/String;)V");
            parse_mid3 = clazz.GetMethod("parse", "(Lorg/xml/sax/InputSource;)V");
            getContentHandler_mid4 = clazz.GetMethod("getContentHandler", "()Lorg/xml/sax/ContentHandler;");
            setContentHandler_mid5 = clazz.GetMethod("setContentHandler", "(Lorg/xml/sax/ContentHandler;)V");
            getDTDHandler_mid6 = clazz.GetMethod("getDTDHandler", "()Lorg/xml/sax/DTDHandler;");
            getEntityResolver_mid7 = clazz.GetMethod("getEntityResolver", "()Lorg/xml/sax/EntityResolver;");
            getErrorHandler_mid8 = clazz.GetMethod("getErrorHandler", "()Lorg/xml/sax/ErrorHandler;");
            setDTDHandler_mid9 = clazz.GetMethod("setDTDHandler", "(Lorg/xml/sax/DTDHandler;)V");
            setEntityResolver_mid10 = clazz.GetMethod("setEntityResolver", "(Lorg/xml/sax/EntityResolver;)V");
            setErrorHandler_mid11 = clazz.GetMethod("setErrorHandler", "(Lorg/xml/sax/ErrorHandler;)V");
            setFeature_mid12 = clazz.GetMethod("setFeature", "(Ljava/lang/String;Z)V");
            getFeature_mid13 = clazz.GetMethod("getFeature", "(Ljava/lang/String;)Z");
        }

        public XMLReaderJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// The property name in arg0 and the value in arg1 go to Java in that order, matching the
        /// "(Ljava/lang/String;Ljava/lang/Object;)V" signature.
        /// </summary>
        public void setProperty(java.lang.String arg0, java.lang.Object arg1) {
            setProperty_mid0.CallVoid(this, new object[] {
                        arg0, 
                        arg1});
        }
        
        private static readonly Caffeine.Jni.JMethod setProperty_mid0;
        
        public java.lang.Object getProperty(java.lang.String arg0) {
            // The value is wrapped as a plain java.lang.Object whatever its Java type, so callers
            // needing a specific wrapper must construct one from it.
            java.lang.Object __return_val = new java.lang.Object(getProperty_mid1.CallObject(this, new object[] {
                        arg0}));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getProperty_mid1;
        
        public void parse(java.lang.String arg0) {
            // The String overload takes a system ID; the InputSource overload below uses a
            // separate method ID.
            parse_mid2.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod parse_mid2;
        
        public void parse(org.xml.sax.InputSource arg0) {
            parse_mid3.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod parse_mid3;
        
        public org.xml.sax.ContentHandler getContentHandler() {
            // A new ContentHandlerJNIImpl is made on each call, so the result is never the same C#
            // instance that was passed to setContentHandler, even when it refers to the same Java
            // handler.
            org.xml.sax.ContentHandlerJNIImpl __return_val = new org.xml.sax.ContentHandlerJNIImpl(getContentHandler_mid4.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getContentHandler_mid4;
        
        public void setContentHandler(org.xml.sax.ContentHandler arg0) {
            // Handlers set here should be registered before parse is called, because the Java
            // reader reports events to the handlers it holds during parsing.
            setContentHandler_mid5.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setContentHandler_mid5;
        
        public org.xml.sax.DTDHandler getDTDHandler() {
            // The DTD, entity and error handler getters rewrap results the same way as
            // getContentHandler, each returning a fresh JNIImpl wrapper.
            org.xml.sax.DTDHandlerJNIImpl __return_val = new org.xml.sax.DTDHandlerJNIImpl(getDTDHandler_mid6.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getDTDHandler_mid6;
        
        public org.xml.sax.EntityResolver getEntityResolver() {
            org.xml.sax.EntityResolverJNIImpl __return_val = new org.xml.sax.EntityResolverJNIImpl(getEntityResolver_mid7.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getEntityResolver_mid7;
        
        public org.xml.sax.ErrorHandler getErrorHandler() {
            org.xml.sax.ErrorHandlerJNIImpl __return_val = new org.xml.sax.ErrorHandlerJNIImpl(getErrorHandler_mid8.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getErrorHandler_mid8;
        
        public void setDTDHandler(org.xml.sax.DTDHandler arg0) {
            setDTDHandler_mid9.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setDTDHandler_mid9;
        
        public void setEntityResolver(org.xml.sax.EntityResolver arg0) {
            setEntityResolver_mid10.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setEntityResolver_mid10;
        
        public void setErrorHandler(org.xml.sax.ErrorHandler arg0) {
            setErrorHandler_mid11.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setErrorHandler_mid11;
        
        public void setFeature(java.lang.String arg0, bool arg1) {
            // The C# bool in arg1 is packed into the argument array after the feature name; the
            // cached signature declares it as a Java boolean.
            setFeature_mid12.CallVoid(this, new object[] {
                        arg0, 
                        arg1});
        }
        
        private static readonly Caffeine.Jni.JMethod setFeature_mid12;
        
        public bool getFeature(java.lang.String arg0) {
            // The feature state comes back as a C# bool straight from the Java call, with no
            // wrapper.
            bool __return_val = getFeature_mid13.CallBoolean(this, new object[] {
                        arg0});
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getFeature_mid13;
    }
}
