/*
 * Forwards SAX2 DTD declaration events from C# to a wrapped Java DeclHandler through JNI. The
 * static constructor looks up the interface and its four callback method IDs once. Each wrapper
 * passes its strings, in order, to the matching Java method, which returns nothing.
 */
namespace org.xml.sax.ext { 
    using Caffeine;
    using Caffeine.Jni;

    public sealed class DeclHandlerJNIImpl : java.lang.Object, global::org.xml.sax.ext.DeclHandler {
    
        private static readonly JClass clazz;
        static DeclHandlerJNIImpl() {
            clazz = JClass.ForName("org/xml/sax/ext/DeclHandler");
            attributeDecl_mid0 = clazz.GetMethod(@"attributeDecl", @"(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            elementDecl_mid1 = clazz.GetMethod(@"elementDecl", @"(Ljava/lang/String;Ljava/lang/String;)V");
            externalEntityDecl_mid2 = clazz.GetMethod(@"externalEntityDecl", @"(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            internalEntityDecl_mid3 = clazz.GetMethod(@"internalEntityDecl", @"(Ljava/lang/String;Ljava/lang/String;)V");
        }
        public DeclHandlerJNIImpl(JObject other) : base(other) {}
        private static readonly JMethod attributeDecl_mid0;
        private static readonly JMethod elementDecl_mid1;
        private static readonly JMethod externalEntityDecl_mid2;
        private static readonly JMethod internalEntityDecl_mid3;
        
        public static JClass JClass { get {
            return clazz;
        }}
        
        /// <summary>
        /// The arguments are the element name, attribute name, type, mode and default value,
        /// matched to the five-string descriptor by position.
        /// </summary>
        public void attributeDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4) {
            attributeDecl_mid0.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
        }
        
        public void elementDecl(java.lang.String arg0, java.lang.String arg1) {
            elementDecl_mid1.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// Takes the entity name, public identifier and system identifier, in that order.
        /// </summary>
        public void externalEntityDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            externalEntityDecl_mid2.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// Takes the entity name and its replacement text. elementDecl above takes the element name
        /// and its content model.
        /// </summary>
        public void internalEntityDecl(java.lang.String arg0, java.lang.String arg1) {
            internalEntityDecl_mid3.CallVoid(this, arg0, arg1);
        }
        
    }
}
