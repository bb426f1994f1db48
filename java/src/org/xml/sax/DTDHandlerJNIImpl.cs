/*
 * Lets C# call a Java object that implements the SAX DTDHandler interface. Method ids are resolved
 * once on the interface. The only constructor adopts an existing Java reference, so an instance
 * exists only to forward notationDecl and unparsedEntityDecl to that object.
 */
using java.lang;

namespace org.xml.sax
{
    /// <state>Code generated</state>
    public sealed class DTDHandlerJNIImpl : java.lang.Object, DTDHandler
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod notationDecl_mid0;
        private static readonly Caffeine.Jni.JMethod unparsedEntityDecl_mid1;

        static DTDHandlerJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/DTDHandler");
            notationDecl_mid0 = clazz.GetMethod("notationDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            unparsedEntityDecl_mid1 = clazz.GetMethod("unparsedEntityDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        }

        /// <summary>
        /// No Java constructor is called here; the wrapped object must already implement
        /// org/xml/sax/DTDHandler for the interface method ids to apply to it.
        /// </summary>
        public DTDHandlerJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static new Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        public void notationDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            notationDecl_mid0.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        public void unparsedEntityDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3)
        {
            // All four strings are passed in parameter order to fill the four string slots of the
            // descriptor.
            unparsedEntityDecl_mid1.CallVoid(this, new object[] { arg0, arg1, arg2, arg3 });
        }
    }
}
