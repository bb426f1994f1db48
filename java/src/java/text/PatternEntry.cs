/*
 * Wraps Java PatternEntry objects that already exist. No Java constructor is resolved, so
 * instances come only from the JObject constructor or from a subclass that passes its own
 * constructor handle. Each method calls the Java method of the same name through a handle fetched
 * once by the static constructor.
 */
using Caffeine.Jni;

namespace java.text {
    internal class PatternEntry : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JMethod appendQuotedChars_mid0;
        private static readonly JMethod appendQuotedExtension_mid1;
        private static readonly JMethod equals_mid2;
        private static readonly JMethod toString_mid3;
        private static readonly JMethod hashCode_mid4;

        static PatternEntry() {
            clazz = JClass.ForName("java/text/PatternEntry");
            appendQuotedChars_mid0 = clazz.GetMethod("appendQuotedChars", "(Ljava/lang/StringBuffer;)V");
            appendQuotedExtension_mid1 = clazz.GetMethod("appendQuotedExtension", "(Ljava/lang/StringBuffer;)V");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
        }

        protected PatternEntry(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public PatternEntry(JObject other) : base(other) {}

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Appends to the given StringBuffer on the Java side and returns nothing, so the result is
        /// read back through that same buffer object.
        /// </summary>
        public virtual void appendQuotedChars(java.lang.StringBuffer arg0) {
            appendQuotedChars_mid0.CallVoid(this, new object[1]{arg0});
        }

        public virtual void appendQuotedExtension(java.lang.StringBuffer arg0) {
            appendQuotedExtension_mid1.CallVoid(this, new object[1]{arg0});
        }

        public override bool equals(java.lang.Object arg0) {
            bool ret = equals_mid2.CallBoolean(this, new object[1]{arg0});
            return ret;
        }

        /// <summary>
        /// Each call wraps the returned Java string in a new C# proxy, so two calls give two
        /// different C# objects.
        /// </summary>
        public override java.lang.String toString() {
            java.lang.String ret = new java.lang.String(toString_mid3.CallObject(this, new object[0]));
            return ret;
        }

        public override int hashCode() {
            int ret = hashCode_mid4.CallInt(this, new object[0]);
            return ret;
        }
    }
}
