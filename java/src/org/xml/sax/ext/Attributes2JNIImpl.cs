/*
 * Lets C# code query a Java SAX2 Attributes2 object: the attributes of one element, and whether
 * each was declared in the DTD or specified in the document. The static constructor looks up
 * eighteen method IDs once. Most names are overloaded, so each ID is fetched by its JNI descriptor
 * and paired with the C# overload that has the same parameter list. Calls go straight to Java with
 * the wrapped object as the target, and string results come back wrapped in new java.lang.String
 * objects.
 */
namespace org.xml.sax.ext { 
    using Caffeine;
    using Caffeine.Jni;

    public sealed class Attributes2JNIImpl : java.lang.Object, global::org.xml.sax.ext.Attributes2 {
    
        private static readonly JClass clazz;
        static Attributes2JNIImpl() {
            clazz = JClass.ForName("org/xml/sax/ext/Attributes2");
            isSpecified_mid0 = clazz.GetMethod(@"isSpecified", @"(Ljava/lang/String;Ljava/lang/String;)Z");
            isSpecified_mid1 = clazz.GetMethod(@"isSpecified", @"(Ljava/lang/String;)Z");
            // isSpecified has three forms: (uri, localName), a qualified name, and an index. Only
            // the descriptors tell them apart. The mid numbers do not follow the order of the
            // wrappers, so each wrapper must use the field whose descriptor matches its
            // parameters, not the field in the same position.
            isSpecified_mid2 = clazz.GetMethod(@"isSpecified", @"(I)Z");
            isDeclared_mid3 = clazz.GetMethod(@"isDeclared", @"(I)Z");
            isDeclared_mid4 = clazz.GetMethod(@"isDeclared", @"(Ljava/lang/String;Ljava/lang/String;)Z");
            isDeclared_mid5 = clazz.GetMethod(@"isDeclared", @"(Ljava/lang/String;)Z");
            getLength_mid6 = clazz.GetMethod(@"getLength", @"()I");
            getValue_mid7 = clazz.GetMethod(@"getValue", @"(I)Ljava/lang/String;");
            getValue_mid8 = clazz.GetMethod(@"getValue", @"(Ljava/lang/String;)Ljava/lang/String;");
            getValue_mid9 = clazz.GetMethod(@"getValue", @"(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getType_mid10 = clazz.GetMethod(@"getType", @"(Ljava/lang/String;)Ljava/lang/String;");
            getType_mid11 = clazz.GetMethod(@"getType", @"(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getType_mid12 = clazz.GetMethod(@"getType", @"(I)Ljava/lang/String;");
            getIndex_mid13 = clazz.GetMethod(@"getIndex", @"(Ljava/lang/String;Ljava/lang/String;)I");
            getIndex_mid14 = clazz.GetMethod(@"getIndex", @"(Ljava/lang/String;)I");
            getQName_mid15 = clazz.GetMethod(@"getQName", @"(I)Ljava/lang/String;");
            getLocalName_mid16 = clazz.GetMethod(@"getLocalName", @"(I)Ljava/lang/String;");
            getURI_mid17 = clazz.GetMethod(@"getURI", @"(I)Ljava/lang/String;");
        }
        public Attributes2JNIImpl(JObject other) : base(other) {}
        private static readonly JMethod isSpecified_mid0;
        private static readonly JMethod isSpecified_mid1;
        private static readonly JMethod isSpecified_mid2;
        private static readonly JMethod isDeclared_mid3;
        private static readonly JMethod isDeclared_mid4;
        private static readonly JMethod isDeclared_mid5;
        private static readonly JMethod getLength_mid6;
        private static readonly JMethod getValue_mid7;
        private static readonly JMethod getValue_mid8;
        private static readonly JMethod getValue_mid9;
        private static readonly JMethod getType_mid10;
        private static readonly JMethod getType_mid11;
        private static readonly JMethod getType_mid12;
        private static readonly JMethod getIndex_mid13;
        private static readonly JMethod getIndex_mid14;
        private static readonly JMethod getQName_mid15;
        private static readonly JMethod getLocalName_mid16;
        private static readonly JMethod getURI_mid17;
        
        public static JClass JClass { get {
            return clazz;
        }}
        
        /// <summary>
        /// The two strings are the namespace URI and then the local name, passed by position.
        /// Swapping them looks up a different attribute.
        /// </summary>
        public bool isSpecified(java.lang.String arg0, java.lang.String arg1) {
            var __ret = isSpecified_mid0.CallBoolean(this, arg0, arg1);
            return __ret;
        }
        
        public bool isSpecified(java.lang.String arg0) {
            var __ret = isSpecified_mid1.CallBoolean(this, arg0);
            return __ret;
        }
        
        /// <summary>
        /// The index runs from 0 to getLength() - 1, so with three attributes the valid indexes are
        /// 0, 1 and 2.
        /// </summary>
        public bool isSpecified(int arg0) {
            var __ret = isSpecified_mid2.CallBoolean(this, arg0);
            return __ret;
        }
        
        /// <summary>
        /// isDeclared reports whether the DTD declared the attribute. isSpecified reports whether
        /// its value appeared in the document rather than coming from a default.
        /// </summary>
        public bool isDeclared(int arg0) {
            var __ret = isDeclared_mid3.CallBoolean(this, arg0);
            return __ret;
        }
        
        public bool isDeclared(java.lang.String arg0, java.lang.String arg1) {
            var __ret = isDeclared_mid4.CallBoolean(this, arg0, arg1);
            return __ret;
        }
        
        public bool isDeclared(java.lang.String arg0) {
            var __ret = isDeclared_mid5.CallBoolean(this, arg0);
            return __ret;
        }
        
        /// <summary>
        /// Number of attributes on the element, which bounds every method here that takes an int.
        /// </summary>
        public int getLength() {
            var __ret = getLength_mid6.CallInt(this);
            return __ret;
        }
        
        /// <summary>
        /// Attribute values come back as text even for typed attributes; getType gives the declared
        /// type.
        /// </summary>
        public java.lang.String getValue(int arg0) {
            var __ret = new java.lang.String(getValue_mid7.CallObject(this, arg0));
            return __ret;
        }
        
        public java.lang.String getValue(java.lang.String arg0) {
            var __ret = new java.lang.String(getValue_mid8.CallObject(this, arg0));
            return __ret;
        }
        
        public java.lang.String getValue(java.lang.String arg0, java.lang.String arg1) {
            var __ret = new java.lang.String(getValue_mid9.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        /// <summary>
        /// Returns the declared type name. In SAX, an attribute with no declaration reports CDATA.
        /// </summary>
        public java.lang.String getType(java.lang.String arg0) {
            var __ret = new java.lang.String(getType_mid10.CallObject(this, arg0));
            return __ret;
        }
        
        public java.lang.String getType(java.lang.String arg0, java.lang.String arg1) {
            var __ret = new java.lang.String(getType_mid11.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        public java.lang.String getType(int arg0) {
            var __ret = new java.lang.String(getType_mid12.CallObject(this, arg0));
            return __ret;
        }
        
        /// <summary>
        /// Returns the attribute's index, or -1 when no attribute matches, so check the result
        /// before passing it to an index overload.
        /// </summary>
        public int getIndex(java.lang.String arg0, java.lang.String arg1) {
            var __ret = getIndex_mid13.CallInt(this, arg0, arg1);
            return __ret;
        }
        
        public int getIndex(java.lang.String arg0) {
            var __ret = getIndex_mid14.CallInt(this, arg0);
            return __ret;
        }
        
        /// <summary>
        /// These three index lookups return the qualified name, local name and namespace URI of the
        /// same attribute position.
        /// </summary>
        public java.lang.String getQName(int arg0) {
            var __ret = new java.lang.String(getQName_mid15.CallObject(this, arg0));
            return __ret;
        }
        
        public java.lang.String getLocalName(int arg0) {
            var __ret = new java.lang.String(getLocalName_mid16.CallObject(this, arg0));
            return __ret;
        }
        
        public java.lang.String getURI(int arg0) {
            var __ret = new java.lang.String(getURI_mid17.CallObject(this, arg0));
            return __ret;
        }
        
    }
}
