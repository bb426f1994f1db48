/*
 * Wraps the JVM class java/text/RuleBasedCollationKey and forwards equals, hashCode, both
 * compareTo overloads and toByteArray to it. The static constructor looks up each method once by
 * name and JNI descriptor. Each override calls its cached handle on this object, so every result
 * comes from the Java side.
 */
namespace java.text {
    using Caffeine.Jni;

    internal sealed class RuleBasedCollationKey : CollationKey {
        private static readonly JClass clazz;
        private static readonly JMethod equals_mid0;
        private static readonly JMethod hashCode_mid1;
        private static readonly JMethod compareTo_mid2;
        private static readonly JMethod compareTo_mid3;
        private static readonly JMethod toByteArray_mid4;

        static RuleBasedCollationKey() {
            clazz = JClass.ForName("java/text/RuleBasedCollationKey");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
            compareTo_mid2 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            // Two handles are kept because the Java class has both the Object and the CollationKey
            // signatures. The C# overload chosen from the argument's static type decides which one
            // runs.
            compareTo_mid3 = clazz.GetMethod("compareTo", "(Ljava/text/CollationKey;)I");
            toByteArray_mid4 = clazz.GetMethod("toByteArray", "()[B");
        }

        protected RuleBasedCollationKey(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public RuleBasedCollationKey(JObject other) : 
                base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        public override bool equals(java.lang.Object arg0) {
            bool @return = equals_mid0.CallBoolean(this, arg0);
            return @return;
        }

        public override int hashCode() {
            int @return = hashCode_mid1.CallInt(this);
            return @return;
        }

        public override int compareTo(java.lang.Object arg0) {
            int @return = compareTo_mid2.CallInt(this, arg0);
            return @return;
        }

        public override int compareTo(CollationKey arg0) {
            int @return = compareTo_mid3.CallInt(this, arg0);
            return @return;
        }

        public override byte[] toByteArray() {
            JObject @return_ = toByteArray_mid4.CallObject(this);
            // The returned reference is wrapped as a JByteArray, and its Elements are cast to
            // byte[] to give a C# array.
            JByteArray @return = new JByteArray(@return_);
            return (byte[])@return.Elements;
        }
    }
}
