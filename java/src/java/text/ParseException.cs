/*
 * Wraps java.text.ParseException so a parse error carries both a message and the position where
 * parsing failed, which getErrorOffset reads back.
 */
using global::Caffeine.Jni;

namespace java.text {
    public class ParseException : java.lang.Exception {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getErrorOffset_mid0;
        static ParseException() {
            clazz = JClass.ForName("java/text/ParseException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;I)V");
            getErrorOffset_mid0 = clazz.GetMethod("getErrorOffset", "()I");
        }

        /// <summary>
        /// arg1 is the error offset; for example, if parsing "12x4" fails at the x, the offset
        /// passed is 2.
        /// </summary>
        public ParseException(java.lang.String arg0, int arg1) : base(ctor0, new object[]{arg0, arg1}) {
        }

        protected ParseException(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public ParseException(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        public virtual int getErrorOffset() {
            var __result = getErrorOffset_mid0.CallInt(this);
            return __result;
        }
    }
}
