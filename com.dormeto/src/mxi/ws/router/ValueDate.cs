/*
 * Wraps a Java date value type from the router package, derived from ValueSimpleTypeBase. Building
 * one from a java.util.Date creates a Java object through the bound constructor. The getter and
 * the equals, hashCode and getValueString overrides all call the Java methods, so equality and
 * hashing here match the Java side.
 */
namespace com.dormeto.mxi.ws.router {
    using Caffeine.Jni;
    public class ValueDate : ValueSimpleTypeBase {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JMethod getValue_mid0;
        static readonly JMethod equals_mid1;
        static readonly JMethod hashCode_mid2;
        static readonly JMethod getValueString_mid3;
        static ValueDate() {
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueDate");
            // The descriptor (Ljava/util/Date;)V binds the one-argument constructor that the
            // public Date constructor below uses.
            ctor0 = clazz.GetConstructor("(Ljava/util/Date;)V");
            getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/util/Date;");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getValueString_mid3 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");
        }
        public ValueDate(java.util.Date arg0) : base(ctor0, arg0) {
        }
        protected ValueDate(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>
        /// Wraps an existing Java reference instead of creating a new Java object.
        /// </summary>
        public ValueDate(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return (clazz);
            }
        }
        public virtual java.util.Date getValue() {
            java.util.Date RET;
            // The returned Java Date is wrapped in a new java.util.Date proxy on each call.
            RET = new java.util.Date(getValue_mid0.CallObject(this));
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
