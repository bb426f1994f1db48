/*
 * Wraps a Java enum that converts to and from a single byte and implements the ConvertableEnum
 * interface. The static constructor resolves the method handles once. The static values and
 * valueOf calls pass a null target, while byteValue, intValue and parseByte run on the wrapped
 * constant. valueOf is overloaded by byte and by constant name, and the JNI descriptors tell the
 * two Java methods apart.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.constants {
    public sealed class CONNECTIVITY : java.lang.Enum, com.dormeto.mxi.constants.ConvertableEnum {
        private static readonly JClass clazz;
        private static readonly JMethod values_mid0;
        private static readonly JMethod byteValue_mid1;
        private static readonly JMethod intValue_mid2;
        private static readonly JMethod valueOf_mid3;
        private static readonly JMethod valueOf_mid4;
        private static readonly JMethod parseByte_mid5;
        private static readonly JMethod parseByte_mid6;
        static CONNECTIVITY() {
            clazz = JClass.ForName("com/dormeto/mxi/constants/CONNECTIVITY");
            values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/mxi/constants/CONNECTIVITY;");
            byteValue_mid1 = clazz.GetMethod("byteValue", "()B");
            intValue_mid2 = clazz.GetMethod("intValue", "()I");
            valueOf_mid3 = clazz.GetStaticMethod("valueOf", "(B)Lcom/dormeto/mxi/constants/CONNECTIVITY;");
            valueOf_mid4 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/mxi/constants/CONNECTIVITY;");
            parseByte_mid5 = clazz.GetMethod("parseByte", "(B)Lcom/dormeto/mxi/constants/CONNECTIVITY;");
            parseByte_mid6 = clazz.GetMethod("parseByte", "(B)Lcom/dormeto/mxi/constants/ConvertableEnum;");
        }

        protected CONNECTIVITY(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public CONNECTIVITY(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}


        public static CONNECTIVITY[] values() {
            JObject __obj = values_mid0.CallObject((JObject) null, 
            		new object[] {});
            JObjectArray __array = new JObjectArray(__obj); 
            return (CONNECTIVITY[]) __array.Elements;
        }

        /// <summary>
        /// A Java byte is signed, so the result is an sbyte from -128 to 127, while the valueOf and
        /// parseByte parameters are C# byte values ranging from 0 to 255.
        /// </summary>
        public sbyte byteValue() {
            sbyte __ret = byteValue_mid1.CallByte((JObject) this, new object[] {});
            return __ret;
        }

        public int intValue() {
            int __ret = intValue_mid2.CallInt((JObject) this, new object[] {});
            return __ret;
        }

        /// <summary>
        /// The argument type picks the overload: a byte goes to the (B) descriptor, and a
        /// java.lang.String goes to the name lookup.
        /// </summary>
        public static CONNECTIVITY valueOf(byte arg0) {
            CONNECTIVITY __ret = new CONNECTIVITY(valueOf_mid3.CallObject((JObject) null, new object[] {arg0}));
            return __ret;
        }

        public static CONNECTIVITY valueOf(java.lang.String arg0) {
            CONNECTIVITY __ret = new CONNECTIVITY(valueOf_mid4.CallObject((JObject) null, new object[] {arg0}));
            return __ret;
        }

        /// <summary>
        /// Called on an existing constant rather than statically. It uses the handle whose
        /// descriptor returns ConvertableEnum and wraps the result in ConvertableEnumJNIImpl, so
        /// the caller gets the interface type, not a CONNECTIVITY.
        /// </summary>
        public com.dormeto.mxi.constants.ConvertableEnum parseByte(byte arg0) {
            com.dormeto.mxi.constants.ConvertableEnum __ret = new ConvertableEnumJNIImpl(
                    parseByte_mid6.CallObject((JObject) this, new object[] {arg0}));
            return __ret;
        }
    }
}
