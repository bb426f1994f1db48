/*
 * Holds a decimal value as a Java BigDecimal behind a ValueSimpleTypeBase wrapper. The static
 * constructor resolves the class, its BigDecimal constructor and four methods once. Every instance
 * member then calls through those IDs, so equals and hashCode follow the Java implementation
 * rather than any C# comparison of the numbers.
 */
namespace com.dormeto.mxi.ws.router {
    using Caffeine.Jni;
    public class ValueDecimal : ValueSimpleTypeBase {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JMethod getValue_mid0;
        static readonly JMethod equals_mid1;
        static readonly JMethod hashCode_mid2;
        static readonly JMethod getValueString_mid3;
        static ValueDecimal() {
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueDecimal");
            // The (Ljava/math/BigDecimal;)V descriptor selects the constructor taking one
            // BigDecimal, which the public constructor below uses.
            ctor0 = clazz.GetConstructor("(Ljava/math/BigDecimal;)V");
            getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/math/BigDecimal;");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getValueString_mid3 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");
        }
        public ValueDecimal(java.math.BigDecimal arg0) : base(ctor0, arg0) {
        }
        protected ValueDecimal(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>
        /// Wraps an existing Java reference instead of creating a new Java object.
        /// </summary>
        public ValueDecimal(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return (clazz);
            }
        }
        public virtual java.math.BigDecimal getValue() {
            java.math.BigDecimal RET;
            // Each call wraps the returned reference in a new BigDecimal proxy.
            RET = new java.math.BigDecimal(getValue_mid0.CallObject(this));
            return (RET);
        }
        public override bool equals(java.lang.Object arg0) {
            bool RET;
            RET = equals_mid1.CallBoolean(this, arg0);
            return (RET);
        }
        public override int hashCode() {
            int RET;
            RET = hashCode_mid2.CallInt(this);
            return (RET);
        }
        public override java.lang.String getValueString() {
            java.lang.String RET;
            RET = new java.lang.String(getValueString_mid3.CallObject(this));
            return (RET);
        }
    }
}
