/*
 * Exposes a Java XMLFilter to C# through JNI, covering the filter's parent accessors and the full
 * XMLReader API it inherits. The static constructor resolves sixteen method handles once, by name
 * and JNI descriptor, and each method forwards to one of them on the wrapped object. Handler
 * getters wrap the returned reference in the matching JNIImpl class, while setters pass the C#
 * argument straight through to the call.
 */
using Caffeine.Jni;

namespace org.xml.sax {
    public sealed class XMLFilterJNIImpl : java.lang.Object, XMLFilter, XMLReader {
        private static readonly JClass clazz;
        private static readonly JMethod getParent_mid0;
        private static readonly JMethod setParent_mid1;
        private static readonly JMethod setProperty_mid2;
        private static readonly JMethod getProperty_mid3;
        private static readonly JMethod parse_mid4;
        private static readonly JMethod parse_mid5;
        private static readonly JMethod getContentHandler_mid6;
        private static readonly JMethod setContentHandler_mid7;
        private static readonly JMethod getDTDHandler_mid8;
        private static readonly JMethod getEntityResolver_mid9;
        private static readonly JMethod getErrorHandler_mid10;
        private static readonly JMethod setDTDHandler_mid11;
        private static readonly JMethod setEntityResolver_mid12;
        private static readonly JMethod setErrorHandler_mid13;
        private static readonly JMethod setFeature_mid14;
        private static readonly JMethod getFeature_mid15;

        static XMLFilterJNIImpl() {
            clazz = JClass.ForName("org/xml/sax/XMLFilter");
            getParent_mid0 = clazz.GetMethod("getParent", "()Lorg/xml/sax/XMLReader;");
            setParent_mid1 = clazz.GetMethod("setParent", "(Lorg/xml/sax/XMLReader;)V");
            setProperty_mid2 = clazz.GetMethod("setProperty", "(Ljava/lang/String;Ljava/lang/Object;)V");
            getProperty_mid3 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
            // parse is overloaded in Java, so the two handles are told apart only by their
            // descriptors: one takes a system identifier String, the other an InputSource.
            parse_mid4 = clazz.GetMethod("parse", "(Ljava/lang/String;)V");
            parse_mid5 = clazz.GetMethod("parse", "(Lorg/xml/sax/InputSource;)V");
            getContentHandler_mid6 = clazz.GetMethod("getContentHandler", "()Lorg/xml/sax/ContentHandler;");
            setContentHandler_mid7 = clazz.GetMethod("setContentHandler", "(Lorg/xml/sax/ContentHandler;)V");
            getDTDHandler_mid8 = clazz.GetMethod("getDTDHandler", "()Lorg/xml/sax/DTDHandler;");
            getEntityResolver_mid9 = clazz.GetMethod("getEntityResolver", "()Lorg/xml/sax/EntityResolver;");
            getErrorHandler_mid10 = clazz.GetMethod("getErrorHandler", "()Lorg/xml/sax/ErrorHandler;");
            setDTDHandler_mid11 = clazz.GetMethod("setDTDHandler", "(Lorg/xml/sax/DTDHandler;)V");
            setEntityResolver_mid12 = clazz.GetMethod("setEntityResolver", "(Lorg/xml/sax/EntityResolver;)V");
            setErrorHandler_mid13 = clazz.GetMethod("setErrorHandler", "(Lorg/xml/sax/ErrorHandler;)V");
            // setFeature takes a String name and a boolean value; getFeature below returns a
            // boolean read with CallBoolean.
            setFeature_mid14 = clazz.GetMethod("setFeature", "(Ljava/lang/String;Z)V");
            getFeature_mid15 = clazz.GetMethod("getFeature", "(Ljava/lang/String;)Z");
        }
        public XMLFilterJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass {
            get { return clazz; }
        }

        public XMLReader getParent() {
            // The parent comes back as a new XMLReaderJNIImpl wrapper around the Java reference,
            // whatever concrete XMLReader the Java side holds.
            XMLReaderJNIImpl __ret = new XMLReaderJNIImpl(getParent_mid0.CallObject(this));
            return __ret;
        }

        public void setParent(XMLReader arg0) {
            // The C# reader is passed as a call argument; converting it to a Java reference is
            // left to CallVoid.
            setParent_mid1.CallVoid(this, arg0);
        }

        public void setProperty(java.lang.String arg0, java.lang.Object arg1) {
            setProperty_mid2.CallVoid(this, arg0, arg1);
        }

        public java.lang.Object getProperty(java.lang.String arg0) {
            // The property value is wrapped as a plain java.lang.Object whatever its Java type, so
            // callers must convert it themselves to use type-specific members.
            java.lang.Object __ret = new java.lang.Object(getProperty_mid3.CallObject(this, arg0));
            return __ret;
        }

        public void parse(java.lang.String arg0) {
            // C# overload resolution picks between the two parse methods: the string overload maps
            // to parse_mid4 and the InputSource overload maps to parse_mid5.
            parse_mid4.CallVoid(this, arg0);
        }

        public void parse(InputSource arg0) {
            parse_mid5.CallVoid(this, arg0);
        }

        public ContentHandler getContentHandler() {
            // Each handler getter returns a new wrapper on every call, so two calls give distinct
            // C# objects for the same Java handler.
            ContentHandlerJNIImpl __ret = new ContentHandlerJNIImpl(getContentHandler_mid6.CallObject(this));
            return __ret;
        }

        public void setContentHandler(ContentHandler arg0) {
            setContentHandler_mid7.CallVoid(this, arg0);
        }

        public DTDHandler getDTDHandler() {
            DTDHandlerJNIImpl __ret = new DTDHandlerJNIImpl(getDTDHandler_mid8.CallObject(this));
            return __ret;
        }

        public EntityResolver getEntityResolver() {
            EntityResolverJNIImpl __ret = new EntityResolverJNIImpl(getEntityResolver_mid9.CallObject(this));
            return __ret;
        }

        public ErrorHandler getErrorHandler() {
            ErrorHandlerJNIImpl __ret = new ErrorHandlerJNIImpl(getErrorHandler_mid10.CallObject(this));
            return __ret;
        }

        public void setDTDHandler(DTDHandler arg0) {
            setDTDHandler_mid11.CallVoid(this, arg0);
        }

        public void setEntityResolver(EntityResolver arg0) {
            setEntityResolver_mid12.CallVoid(this, arg0);
        }

        public void setErrorHandler(ErrorHandler arg0) {
            setErrorHandler_mid13.CallVoid(this, arg0);
        }

        public void setFeature(java.lang.String arg0, bool arg1) {
            // Feature and property names are passed as java.lang.String wrappers, not C# strings.
            setFeature_mid14.CallVoid(this, arg0, arg1);
        }

        public bool getFeature(java.lang.String arg0) {
            bool __ret = getFeature_mid15.CallBoolean(this, arg0);
            return __ret;
        }

    }

}
