/*
 * Forwards SAX error callbacks to an existing Java ErrorHandler through JNI. The three method ids
 * are resolved once on the interface class. They share one descriptor shape, each taking a single
 * SAXParseException and returning void.
 */
namespace org.xml.sax
{
    /// <state>Code generated</state>
    public sealed class ErrorHandlerJNIImpl : java.lang.Object, ErrorHandler
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod error_mid0;
        private static readonly Caffeine.Jni.JMethod warning_mid1;
        private static readonly Caffeine.Jni.JMethod fatalError_mid2;

        static ErrorHandlerJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/ErrorHandler");
            error_mid0 = clazz.GetMethod("error", "(Lorg/xml/sax/SAXParseException;)V");
            warning_mid1 = clazz.GetMethod("warning", "(Lorg/xml/sax/SAXParseException;)V");
            fatalError_mid2 = clazz.GetMethod("fatalError", "(Lorg/xml/sax/SAXParseException;)V");
        }

        /// <summary>
        /// The class is sealed and has no other constructor, so instances only ever wrap a Java
        /// object handed in from elsewhere.
        /// </summary>
        public ErrorHandlerJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static new Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        public void error(SAXParseException arg0)
        {
            error_mid0.CallVoid(this, new object[] { arg0 });
        }

        public void warning(SAXParseException arg0)
        {
            warning_mid1.CallVoid(this, new object[] { arg0 });
        }

        public void fatalError(SAXParseException arg0)
        {
            // The exception wrapper goes into the argument array as is, filling the one
            // "Lorg/xml/sax/SAXParseException;" slot.
            fatalError_mid2.CallVoid(this, new object[] { arg0 });
        }
    }
}
