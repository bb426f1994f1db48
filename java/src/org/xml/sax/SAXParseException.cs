/*
 * Wraps Java's SAXParseException, which extends the SAX exception above. Its constructors come in
 * two shapes: explicit ids with positions, or a Locator. Each shape has an optional inner
 * exception. All constructors forward through SAXException's protected constructor, using this
 * class's own ids. Accessors call Java and return ints as is, while string results are wrapped in
 * new java.lang.String objects.
 */
using java.lang;

namespace org.xml.sax
{
    /// <state>Code generated</state>
    public class SAXParseException : SAXException
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        private static readonly Caffeine.Jni.JMethod getLineNumber_mid0;
        private static readonly Caffeine.Jni.JMethod getPublicId_mid1;
        private static readonly Caffeine.Jni.JMethod getSystemId_mid2;
        private static readonly Caffeine.Jni.JMethod getColumnNumber_mid3;
        private static readonly Caffeine.Jni.JMethod toString_mid4;

        static SAXParseException()
        {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/SAXParseException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;IILjava/lang/Exception;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;II)V");
            // The Locator forms take a message and a Locator in place of the two id strings and
            // the two ints.
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Lorg/xml/sax/Locator;Ljava/lang/Exception;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Lorg/xml/sax/Locator;)V");
            getLineNumber_mid0 = clazz.GetMethod("getLineNumber", "()I");
            getPublicId_mid1 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
            getSystemId_mid2 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            getColumnNumber_mid3 = clazz.GetMethod("getColumnNumber", "()I");
            toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// ctor0 here is this class's own field, because SAXException's fields of that name are
        /// private to that class.
        /// </summary>
        public SAXParseException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, int arg3, int arg4, java.lang.Exception arg5) : base(ctor0, new object[] { arg0, arg1, arg2, arg3, arg4, arg5 })
        {
        }

        public SAXParseException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, int arg3, int arg4) : base(ctor1, new object[] { arg0, arg1, arg2, arg3, arg4 })
        {
        }

        public SAXParseException(java.lang.String arg0, Locator arg1, java.lang.Exception arg2) : base(ctor2, new object[] { arg0, arg1, arg2 })
        {
        }

        public SAXParseException(java.lang.String arg0, Locator arg1) : base(ctor3, new object[] { arg0, arg1 })
        {
        }

        protected SAXParseException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public SAXParseException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static new Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        public virtual int getLineNumber()
        {
            // The Java int comes back unchanged, with no check on its value.
            int result = getLineNumber_mid0.CallInt(this, new object[0]);

            return result;
        }

        public virtual java.lang.String getPublicId()
        {
            java.lang.String result = new java.lang.String(getPublicId_mid1.CallObject(this, new object[0]));

            return result;
        }

        public virtual java.lang.String getSystemId()
        {
            java.lang.String result = new java.lang.String(getSystemId_mid2.CallObject(this, new object[0]));

            return result;
        }

        public virtual int getColumnNumber()
        {
            int result = getColumnNumber_mid3.CallInt(this, new object[0]);

            return result;
        }

        public override java.lang.String toString()
        {
            // Overrides SAXException.toString so the call uses the id resolved on
            // org/xml/sax/SAXParseException.
            java.lang.String result = new java.lang.String(toString_mid4.CallObject(this, new object[0]));

            return result;
        }
    }
}
