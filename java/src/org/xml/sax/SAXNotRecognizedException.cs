/*
 * Lets C# code create or wrap the Java SAXNotRecognizedException; each constructor hands a
 * resolved Java constructor handle, and its arguments, to the SAXException base.
 */
using Caffeine.Jni;

namespace org.xml.sax {
    public class SAXNotRecognizedException : SAXException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        static SAXNotRecognizedException() {
            clazz = JClass.ForName("org/xml/sax/SAXNotRecognizedException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public SAXNotRecognizedException() : base(ctor0) {}
        public SAXNotRecognizedException(java.lang.String arg0) : base(ctor1, arg0) {}
        /// <summary>
        /// Lets subclasses supply their own Java constructor handle and arguments instead of ctor0
        /// or ctor1.
        /// </summary>
        protected SAXNotRecognizedException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public SAXNotRecognizedException(JObject other) : base(other) {}

        public static JClass JClass {
            get { return clazz; }
        }

    }

}
