/*
 * Exposes Java's static IDN conversions between internationalized and ASCII domain names. Each C#
 * method forwards its string, and in some overloads an int flag set, to a Java static method, then
 * wraps the returned Java string in lang.String.
 */
using Caffeine.Jni;

namespace java.net {
    public sealed class IDN: java.lang.Object {
        private static readonly JClass clazz;
        /// <summary>
        /// These flag values are C# literals rather than values read from the JVM. 1 and 2 are
        /// separate bits, so ALLOW_UNASSIGNED | USE_STD3_ASCII_RULES gives 3 for both.
        /// </summary>
        public static readonly int ALLOW_UNASSIGNED = 1;
        public static readonly int USE_STD3_ASCII_RULES = 2;
        private static readonly JMethod toASCII_mid0;
        private static readonly JMethod toASCII_mid1;
        private static readonly JMethod toUnicode_mid2;
        private static readonly JMethod toUnicode_mid3;
        static IDN() {
            clazz = JClass.ForName("java/net/IDN");
            toASCII_mid0 = clazz.GetStaticMethod("toASCII", "(Ljava/lang/String;I)Ljava/lang/String;");
            toASCII_mid1 = clazz.GetStaticMethod("toASCII", "(Ljava/lang/String;)Ljava/lang/String;");
            toUnicode_mid2 = clazz.GetStaticMethod("toUnicode", "(Ljava/lang/String;)Ljava/lang/String;");
            toUnicode_mid3 = clazz.GetStaticMethod("toUnicode", "(Ljava/lang/String;I)Ljava/lang/String;");
        }
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// No Java constructor handle is looked up and this constructor is private, so outside code
        /// can only get an instance by wrapping a JObject.
        /// </summary>
        private IDN(JConstructor ctr, params object[] args)
            : base(ctr, args) { }
        public IDN(JObject other) : base(other) {}
        /// <summary>
        /// The flag-taking overloads box the int after the string, matching (Ljava/lang/String;I).
        /// </summary>
        public static lang.String toASCII(lang.String arg0,int arg1) {
            var __return = new lang.String(toASCII_mid0.CallObject(null,new object[]{arg0,(object)arg1}));
            return __return;
        }
        public static lang.String toASCII(lang.String arg0) {
            var __return = new lang.String(toASCII_mid1.CallObject(null,new object[]{arg0}));
            return __return;
        }
        public static lang.String toUnicode(lang.String arg0) {
            var __return = new lang.String(toUnicode_mid2.CallObject(null,new object[]{arg0}));
            return __return;
        }
        public static lang.String toUnicode(lang.String arg0,int arg1) {
            var __return = new lang.String(toUnicode_mid3.CallObject(null,new object[]{arg0,(object)arg1}));
            return __return;
        }
    }
}
