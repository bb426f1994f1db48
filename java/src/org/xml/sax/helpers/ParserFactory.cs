/*
 * Exposes the two static makeParser methods of the Java SAX ParserFactory. Their handles are
 * resolved with GetStaticMethod and invoked with a null target. Each returned Java object is
 * wrapped in ParserJNIImpl, so callers receive it through the Parser type.
 */
namespace org.xml.sax.helpers {
    public class ParserFactory : java.lang.Object {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod makeParser_mid0;
        private static readonly Caffeine.Jni.JMethod makeParser_mid1;

        static ParserFactory() {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/helpers/ParserFactory");
            makeParser_mid0 = clazz.GetStaticMethod("makeParser", "()Lorg/xml/sax/Parser;");
            makeParser_mid1 = clazz.GetStaticMethod("makeParser", "(Ljava/lang/String;)Lorg/xml/sax/Parser;");
        }

        protected ParserFactory(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public ParserFactory(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        public static Parser makeParser() {
            // The null target marks a static call, and the empty array matches
            // "()Lorg/xml/sax/Parser;".
            return new ParserJNIImpl(makeParser_mid0.CallObject(null, new object[0]));
        }

        public static Parser makeParser(java.lang.String arg0) {
            // arg0 is the single String argument of "(Ljava/lang/String;)Lorg/xml/sax/Parser;";
            // the result is wrapped the same way as in the overload above.
            return new ParserJNIImpl(makeParser_mid1.CallObject(null, new object[] { arg0 }));
        }
    }
}
