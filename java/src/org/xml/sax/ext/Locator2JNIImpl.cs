/*
 * Reads position and document details from a wrapped Java SAX2 Locator2 through JNI. The static
 * constructor looks up six method IDs once, none of which take arguments. Each getter calls its ID
 * on the wrapped object, returning ints directly and wrapping strings in new java.lang.String
 * objects.
 */
namespace org.xml.sax.ext { 
    using Caffeine;
    using Caffeine.Jni;

    public sealed class Locator2JNIImpl : java.lang.Object, global::org.xml.sax.ext.Locator2 {
    
        private static readonly JClass clazz;
        static Locator2JNIImpl() {
            clazz = JClass.ForName("org/xml/sax/ext/Locator2");
            getEncoding_mid0 = clazz.GetMethod(@"getEncoding", @"()Ljava/lang/String;");
            getXMLVersion_mid1 = clazz.GetMethod(@"getXMLVersion", @"()Ljava/lang/String;");
            getLineNumber_mid2 = clazz.GetMethod(@"getLineNumber", @"()I");
            getPublicId_mid3 = clazz.GetMethod(@"getPublicId", @"()Ljava/lang/String;");
            getSystemId_mid4 = clazz.GetMethod(@"getSystemId", @"()Ljava/lang/String;");
            getColumnNumber_mid5 = clazz.GetMethod(@"getColumnNumber", @"()I");
        }
        public Locator2JNIImpl(JObject other) : base(other) {}
        private static readonly JMethod getEncoding_mid0;
        private static readonly JMethod getXMLVersion_mid1;
        private static readonly JMethod getLineNumber_mid2;
        private static readonly JMethod getPublicId_mid3;
        private static readonly JMethod getSystemId_mid4;
        private static readonly JMethod getColumnNumber_mid5;
        
        public static JClass JClass { get {
            return clazz;
        }}
        
        /// <summary>
        /// Encoding and XML version of the current entity, as the Java parser reports them.
        /// </summary>
        public java.lang.String getEncoding() {
            var __ret = new java.lang.String(getEncoding_mid0.CallObject(this));
            return __ret;
        }
        
        public java.lang.String getXMLVersion() {
            var __ret = new java.lang.String(getXMLVersion_mid1.CallObject(this));
            return __ret;
        }
        
        public int getLineNumber() {
            var __ret = getLineNumber_mid2.CallInt(this);
            return __ret;
        }
        
        public java.lang.String getPublicId() {
            var __ret = new java.lang.String(getPublicId_mid3.CallObject(this));
            return __ret;
        }
        
        /// <summary>
        /// Public and system identifiers of the entity being read, useful for labelling errors.
        /// </summary>
        public java.lang.String getSystemId() {
            var __ret = new java.lang.String(getSystemId_mid4.CallObject(this));
            return __ret;
        }
        
        public int getColumnNumber() {
            var __ret = getColumnNumber_mid5.CallInt(this);
            return __ret;
        }
        
    }
}
