/*
 * Exposes Java's SAX exception type to C# through JNI. The static constructor resolves the class,
 * four constructors and four accessors once. Constructors pass their arguments up the
 * java.lang.Exception chain. Each accessor calls its Java method and wraps the returned reference
 * in a new C# wrapper of the declared type.
 */
using java.lang;

namespace org.xml.sax
{
    /// <state>Code generated</state>
    public class SAXException : java.lang.Exception
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        private static readonly Caffeine.Jni.JMethod getException_mid0;
        private static readonly Caffeine.Jni.JMethod getCause_mid1;
        private static readonly Caffeine.Jni.JMethod toString_mid2;
        private static readonly Caffeine.Jni.JMethod getMessage_mid3;

        static SAXException()
        {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/SAXException");
            // The descriptor "(Ljava/lang/String;Ljava/lang/Exception;)V" takes a message and then
            // an inner exception, so the array built for ctor0 must hold them in that order.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/Exception;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
            getException_mid0 = clazz.GetMethod("getException", "()Ljava/lang/Exception;");
            getCause_mid1 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
            toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            getMessage_mid3 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }

        public SAXException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor0, new object[] { arg0, arg1 })
        {
        }

        public SAXException(java.lang.Exception arg0) : base(ctor1, new object[] { arg0 })
        {
        }

        public SAXException(java.lang.String arg0) : base(ctor2, new object[] { arg0 })
        {
        }

        public SAXException() : base(ctor3, new object[0])
        {
        }

        /// <summary>
        /// Subclasses such as SAXParseException reach the base chain through this constructor,
        /// passing their own constructor ids.
        /// </summary>
        protected SAXException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public SAXException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static new Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        public virtual java.lang.Exception getException()
        {
            // The wrapper type follows the declared return type: the Java reference is wrapped as
            // a plain java.lang.Exception, not as any more specific C# subtype.
            java.lang.Exception result = new java.lang.Exception(getException_mid0.CallObject(this, new object[0]));

            return result;
        }

        public override java.lang.Throwable getCause()
        {
            // Overrides the base accessor so the call uses an id resolved on
            // org/xml/sax/SAXException.
            java.lang.Throwable result = new java.lang.Throwable(getCause_mid1.CallObject(this, new object[0]));

            return result;
        }

        public override java.lang.String toString()
        {
            // Each call builds a new java.lang.String wrapper around the returned reference.
            java.lang.String result = new java.lang.String(toString_mid2.CallObject(this, new object[0]));

            return result;
        }

        public override java.lang.String getMessage()
        {
            java.lang.String result = new java.lang.String(getMessage_mid3.CallObject(this, new object[0]));

            return result;
        }
    }
}
