/*
 * Wraps a Java string value that can be built either from a java.lang.String or from a byte array,
 * matching the two Java constructors resolved in the static constructor. getBytes returns the
 * bytes as a C# array through JByteArray, and getValue returns the text as a java.lang.String
 * wrapper. Equality, hashing and text formatting are all decided by the Java object.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    public class ValueString : com.dormeto.mxi.ws.router.ValueSimpleTypeBase {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getBytes_mid0;
        private static readonly JMethod getValue_mid1;
        private static readonly JMethod equals_mid2;
        private static readonly JMethod hashCode_mid3;
        private static readonly JMethod getValueString_mid4;
        static ValueString() {
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/ValueString");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("([B)V");
            getBytes_mid0 = clazz.GetMethod("getBytes", "()[B");
            getValue_mid1 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
            getValueString_mid4 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// A bare null matches this constructor, the byte[] one and the JObject one, so the call
        /// needs a cast to choose between them.
        /// </summary>
        public ValueString(java.lang.String arg0) : 
                base(ctor0, new object[] {arg0}) {
        }

        /// <summary>
        /// The bytes go to the Java constructor with descriptor ([B), which decides how they become
        /// the stored value.
        /// </summary>
        public ValueString(byte[] arg0) : 
                base(ctor1, new object[] {arg0}) {
        }

        protected ValueString(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public ValueString(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}

        public virtual byte[] getBytes() {
            JObject __obj = getBytes_mid0.CallObject((JObject) this, 
            		new object[] {});
            JByteArray __array = new JByteArray(__obj); 
            return (byte[]) __array.Elements;
        }

        /// <summary>
        /// ValueBinary.getValue returns byte[], but this descriptor returns a String, so the
        /// JObject is wrapped as a java.lang.String rather than converted through an array.
        /// </summary>
        public virtual java.lang.String getValue() {
            java.lang.String __ret = new java.lang.String(
                    getValue_mid1.CallObject((JObject) this, new object[] {}));
            return __ret;
        }

        public override bool equals(java.lang.Object arg0) {
            bool __ret = equals_mid2.CallBoolean((JObject) this, new object[] {arg0});
            return __ret;
        }

        public override int hashCode() {
            int __ret = hashCode_mid3.CallInt((JObject) this, new object[] {});
            return __ret;
        }

        /// <summary>
        /// getValue and getValueString both return Java strings, but through separate Java methods,
        /// so their text need not match.
        /// </summary>
        public override java.lang.String getValueString() {
            java.lang.String __ret = new java.lang.String(
                    getValueString_mid4.CallObject((JObject) this, new object[] {}));
            return __ret;
        }
    }
}
