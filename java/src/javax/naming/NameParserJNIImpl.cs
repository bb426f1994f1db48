/*
 * Wraps an existing Java object that implements javax/naming/NameParser; there is no constructor
 * that creates one, so instances come only from a JObject reference obtained elsewhere.
 */
namespace javax.naming {
    using Caffeine.Jni;

    public sealed class NameParserJNIImpl : java.lang.Object, NameParser {
        private static readonly JClass clazz;
        private static readonly JMethod parse_mid0;

        /// <summary>
        /// Gets the JNI type information for <see cref="NameParserJNIImpl"/>.
        /// </summary>
        public static JClass JClass => clazz;

        public NameParserJNIImpl(JObject other) : base(other) { }

        /// <summary>
        /// Packs the string into a one-element argument array, calls parse, and wraps the returned
        /// reference in NameJNIImpl, the concrete proxy used for the Name return type.
        /// </summary>
        public javax.naming.Name parse(java.lang.String arg0) {
            var args = new object[1];
            args[0] = arg0;
            var __rtrn = new javax.naming.NameJNIImpl(parse_mid0.CallObject(this, args));
            return __rtrn;
        }

        static NameParserJNIImpl() {
            clazz = JClass.ForName(@"javax/naming/NameParser");
            parse_mid0 = clazz.GetMethod(@"parse", @"(Ljava/lang/String;)Ljavax/naming/Name;");
        }
    }
}
