/*
 * Wraps a Java enum that exposes only the standard values and valueOf. The static constructor
 * resolves both static method IDs once, and each call goes through them.
 */
namespace com.dormeto.mxi.constants {
    using Caffeine.Jni;
    public sealed class Tables : java.lang.Enum {
        static readonly JClass clazz;
        static readonly JMethod values_mid0;
        static readonly JMethod valueOf_mid1;
        static Tables() {
            clazz = JClass.ForName("com/dormeto/mxi/constants/Tables");
            values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/mxi/constants/Tables;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/mxi/constants/Tables;");
        }
        protected Tables(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public Tables(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return (clazz);
            }
        }
        public static Tables[] values() {
            Tables[] RET;
            // Wraps the returned Java array in JObjectArray and casts its Elements to Tables[].
            RET = ((Tables[])new JObjectArray(values_mid0.CallObject(null)).Elements);
            return (RET);
        }
        public static Tables valueOf(java.lang.String arg0) {
            Tables RET;
            // Looks up a constant by its Java name, and the result is wrapped in a new Tables
            // instance.
            RET = new Tables(valueOf_mid1.CallObject(null, arg0));
            return (RET);
        }
    }
}
