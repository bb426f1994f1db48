/*
 * Wraps a Java name value from the router package whose value is a string, derived from
 * ValueSimpleTypeBase. Method IDs for the constructor, getValue, equals, hashCode and
 * getValueString are resolved once at type load. Each member then calls the Java method, so
 * equality and hashing follow the Java implementation.
 */
namespace com.dormeto.mxi.ws.router {
    using Caffeine.Jni;
    public class ValueName : ValueSimpleTypeBase {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JMethod getValue_mid0;
        static readonly JMethod equals_mid1;
        static readonly JMethod hashCode_mid2;
        static readonly JMethod getValueString_mid3;
        static ValueName() {
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueName");
            // The (Ljava/lang/String;)V descriptor binds the constructor taking one Java string,
            // which the public constructor below uses.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getValueString_mid3 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");
        }
        public ValueName(java.lang.String arg0) : base(ctor0, arg0) {
        }
        protected ValueName(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>
        /// Wraps an existing Java reference instead of creating a new Java object.
        /// </summary>
        public ValueName(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return (clazz);
            }
        }
        public virtual java.lang.String getValue() {
            java.lang.String RET;
            // Each call wraps the returned reference in a new java.lang.String proxy.
            RET = new java.lang.String(getValue_mid0.CallObject(this));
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
