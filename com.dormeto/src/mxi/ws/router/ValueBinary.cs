/*
 * Wraps a Java value that holds a byte array. The constructor passes the C# array to Java through
 * the ([B) constructor. getBytes and getValue both call Java methods that return byte[] and
 * convert the result through JByteArray, while equals, hashCode and getValueString leave
 * comparison, hashing and text formatting to the Java object.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    public class ValueBinary : com.dormeto.mxi.ws.router.ValueSimpleTypeBase {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getBytes_mid0;
        private static readonly JMethod getValue_mid1;
        private static readonly JMethod equals_mid2;
        private static readonly JMethod hashCode_mid3;
        private static readonly JMethod getValueString_mid4;
        static ValueBinary() {
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueBinary");
            ctor0 = clazz.GetConstructor("([B)V");
            getBytes_mid0 = clazz.GetMethod("getBytes", "()[B");
            // Uses the same ()[B descriptor as getBytes, and only the Java method name differs. In
            // ValueString, the getValue descriptor returns a String instead.
            getValue_mid1 = clazz.GetMethod("getValue", "()[B");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
            getValueString_mid4 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// A bare null argument matches both this constructor and the JObject one, so it needs a
        /// cast to pick either.
        /// </summary>
        public ValueBinary(byte[] arg0) : 
                base(ctor0, new object[] {arg0}) {
        }

        protected ValueBinary(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public ValueBinary(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}

        public virtual byte[] getBytes() {
            JObject __obj = getBytes_mid0.CallObject((JObject) this, 
            		new object[] {});
            // Each call crosses into Java and builds its C# array from the returned JObject
            // through JByteArray.
            JByteArray __array = new JByteArray(__obj); 
            return (byte[]) __array.Elements;
        }

        public virtual byte[] getValue() {
            JObject __obj = getValue_mid1.CallObject((JObject) this, 
            		new object[] {});
            JByteArray __array = new JByteArray(__obj); 
            return (byte[]) __array.Elements;
        }

        /// <summary>
        /// The argument is handed to the Java method as it is, so the outcome follows the Java
        /// class's equality rules rather than anything decided in C#.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            bool __ret = equals_mid2.CallBoolean((JObject) this, new object[] {arg0});
            return __ret;
        }

        public override int hashCode() {
            int __ret = hashCode_mid3.CallInt((JObject) this, new object[] {});
            return __ret;
        }

        public override java.lang.String getValueString() {
            java.lang.String __ret = new java.lang.String(
                    getValueString_mid4.CallObject((JObject) this, new object[] {}));
            return __ret;
        }
    }
}
