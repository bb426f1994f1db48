/*
 * Wraps a Java value object that holds a java.util.Date, for use where router values are needed.
 * Construction passes the date to the Java constructor. getValue, equals, hashCode and
 * getValueString each call the matching Java method on the wrapped object. Because equals and
 * hashCode both come from the Java class, they follow whatever rules that class defines.
 */
namespace com.dormeto.mxi.ws.router {
    public class ValueDateTime : ValueSimpleTypeBase {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod getValue_mid0;
        private static readonly Caffeine.Jni.JMethod equals_mid1;
        private static readonly Caffeine.Jni.JMethod hashCode_mid2;
        private static readonly Caffeine.Jni.JMethod getValueString_mid3;
        static ValueDateTime() {
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/mxi/ws/router/ValueDateTime");
            ctor0 = clazz.GetConstructor("(Ljava/util/Date;)V");
            getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/util/Date;");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getValueString_mid3 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");
        }
        /// <summary>
        /// The date is passed straight to the Java constructor with the signature
        /// "(Ljava/util/Date;)V".
        /// </summary>
        public ValueDateTime(java.util.Date arg0) : base(ctor0, new object[]{arg0}) {
        }
        protected ValueDateTime(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>
        /// Wraps a Java reference that already exists, for example one returned from another JNI
        /// call.
        /// </summary>
        public ValueDateTime(Caffeine.Jni.JObject other) : base(other) {
        }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Each call builds a new Date wrapper around the reference the Java getter returns.
        /// </summary>
        public virtual java.util.Date getValue() {
            java.util.Date result = new java.util.Date(getValue_mid0.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        public override bool equals(java.lang.Object arg0) {
            Caffeine.Jni.JMethod method = equals_mid1;
            ValueDateTime self = this;
            bool result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallBoolean((Caffeine.Jni.JObject)self, args);
            return result;
        }
        /// <summary>
        /// Delegated to Java alongside equals, so both methods use the same Java-side rules.
        /// </summary>
        public override int hashCode() {
            int result = hashCode_mid2.CallInt((Caffeine.Jni.JObject)this, new object[0]);
            return result;
        }
        /// <summary>
        /// Overrides the base type's getValueString with the Java implementation in ValueDateTime.
        /// </summary>
        public override java.lang.String getValueString() {
            java.lang.String result = new java.lang.String(getValueString_mid3.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
    }
}
