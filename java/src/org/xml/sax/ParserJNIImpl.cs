/*
 * Lets C# drive any Java object that implements the SAX org.xml.sax.Parser interface: set the
 * locale and handlers, then parse from a system ID string or an InputSource. Method IDs are
 * resolved once on the interface by JNI signature. Every wrapper method is a void call that
 * forwards its single argument to the Java parser.
 */
namespace org.xml.sax {
    using System;
    
    
    public sealed class ParserJNIImpl : java.lang.Object, org.xml.sax.Parser {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        static ParserJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/Parser");
            // The two parse overloads share a name and are told apart only by their signatures,
            // String versus InputSource.
            parse_mid0 = clazz.GetMethod("parse", "(Ljava/lang/String;)V");
            parse_mid1 = clazz.GetMethod("parse", "(Lorg/xml/sax/InputSource;)V");
            setLocale_mid2 = clazz.GetMethod("setLocale", "(Ljava/util/Locale;)V");
            setDTDHandler_mid3 = clazz.GetMethod("setDTDHandler", "(Lorg/xml/sax/DTDHandler;)V");
            setEntityResolver_mid4 = clazz.GetMethod("setEntityResolver", "(Lorg/xml/sax/EntityResolver;)V");
            setErrorHandler_mid5 = clazz.GetMethod("setErrorHandler", "(Lorg/xml/sax/ErrorHandler;)V");
            setDocumentHandler_mid6 = clazz.GetMethod("setDocumentHandler", "(Lorg/xml/sax/DocumentHandler;)V");
        }

        public ParserJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public void parse(java.lang.String arg0) {
            // Handlers and locale set through the setters should be in place before this call,
            // since the Java parser reports to the handlers it holds while parsing.
            parse_mid0.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod parse_mid0;
        
        public void parse(org.xml.sax.InputSource arg0) {
            parse_mid1.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod parse_mid1;
        
        public void setLocale(java.util.Locale arg0) {
            setLocale_mid2.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setLocale_mid2;
        
        /// <summary>
        /// This wrapper offers no getters, so the C# side cannot read a handler back through it
        /// after setting it.
        /// </summary>
        public void setDTDHandler(org.xml.sax.DTDHandler arg0) {
            setDTDHandler_mid3.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setDTDHandler_mid3;
        
        public void setEntityResolver(org.xml.sax.EntityResolver arg0) {
            setEntityResolver_mid4.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setEntityResolver_mid4;
        
        public void setErrorHandler(org.xml.sax.ErrorHandler arg0) {
            setErrorHandler_mid5.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setErrorHandler_mid5;
        
        /// <summary>
        /// DocumentHandler is the handler type this interface takes for document events; arg0 is
        /// forwarded to the Java setter unchanged.
        /// </summary>
        public void setDocumentHandler(org.xml.sax.DocumentHandler arg0) {
            setDocumentHandler_mid6.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod setDocumentHandler_mid6;
    }
}
