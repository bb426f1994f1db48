/*
 * Wraps a Java value that holds a java.util.Date. The public value constructor passes the date to
 * Java, and getValue wraps the Java Date it returns. equals, hashCode and getValueString forward
 * to the Java object, so comparison, hashing and formatting follow the Java class.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    public class ValueTime : com.dormeto.mxi.ws.router.ValueSimpleTypeBase {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getValue_mid0;
        private static readonly JMethod equals_mid1;
        private static readonly JMethod hashCode_mid2;
        private static readonly JMethod getValueString_mid3;
        static ValueTime() {
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueTime");
            ctor0 = clazz.GetConstructor("(Ljava/util/Date;)V");
            getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/util/Date;");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getValueString_mid3 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// There is no C# DateTime overload, so a date has to be supplied as a java.util.Date
        /// wrapper.
        /// </summary>
        public ValueTime(java.util.Date arg0) : 
                base(ctor0, new object[] {arg0}) {
        }

        protected ValueTime(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public ValueTime(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}

        /// <summary>
        /// Creates a new java.util.Date wrapper around the Java reference on every call, so two
        /// calls give distinct C# objects even for the same Java date.
        /// </summary>
        public virtual java.util.Date getValue() {
            java.util.Date __ret = new java.util.Date(
                    getValue_mid0.CallObject((JObject) this, new object[] {}));
            return __ret;
        }

        public override bool equals(java.lang.Object arg0) {
            bool __ret = equals_mid1.CallBoolean((JObject) this, new object[] {arg0});
            return __ret;
        }

        public override int hashCode() {
            int __ret = hashCode_mid2.CallInt((JObject) this, new object[] {});
            return __ret;
        }

        /// <summary>
        /// The text is built by the Java getValueString, and this method only wraps the reference
        /// it returns.
        /// </summary>
        public override java.lang.String getValueString() {
            java.lang.String __ret = new java.lang.String(
                    getValueString_mid3.CallObject((JObject) this, new object[] {}));
            return __ret;
        }
    }
}
