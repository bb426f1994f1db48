/*
 * Exposes a Java enum to C# by forwarding calls through JNI method handles that the static
 * constructor resolves once. Lookups come in three forms: by int through get, by boxed Integer
 * through getEnumByCode, and by constant name through valueOf. Each wraps the returned Java
 * reference in a new BatchStatusENUM, while getCode goes the other way and reads the int from a
 * wrapped constant.
 */
using System;
using Caffeine.Jni;

namespace mxi.bridge.memory.constants {
    public sealed class BatchStatusENUM : java.lang.Enum {
        private static readonly JClass clazz;
        private static readonly JMethod get_mid0;
        private static readonly JMethod values_mid1;
        private static readonly JMethod valueOf_mid2;
        private static readonly JMethod getEnumByCode_mid3;
        private static readonly JMethod getCode_mid4;
        static BatchStatusENUM() {
            clazz = JClass.ForName("mxi/bridge/memory/constants/BatchStatusENUM");
            // Descriptor (I) takes a primitive int, whereas getEnumByCode below takes a boxed
            // java.lang.Integer, so the two lookups accept different argument types.
            get_mid0 = clazz.GetStaticMethod("get", "(I)Lmxi/bridge/memory/constants/BatchStatusENUM;");
            values_mid1 = clazz.GetStaticMethod("values", "()[Lmxi/bridge/memory/constants/BatchStatusENUM;");
            valueOf_mid2 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lmxi/bridge/memory/constants/BatchStatusENUM;");
            getEnumByCode_mid3 = clazz.GetStaticMethod("getEnumByCode", "(Ljava/lang/Integer;)Lmxi/bridge/memory/constants/BatchStatusENUM;");
            // Resolved with GetMethod rather than GetStaticMethod because getCode is called on a
            // constant, so it needs a wrapped instance as its target.
            getCode_mid4 = clazz.GetMethod("getCode", "()I");
        }

        protected BatchStatusENUM(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public BatchStatusENUM(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}


        public static BatchStatusENUM get(int arg0) {
            BatchStatusENUM __ret = new BatchStatusENUM(get_mid0.CallObject((JObject) null, new object[] {arg0}));
            return __ret;
        }

        public static BatchStatusENUM[] values() {
            JObject __obj = values_mid1.CallObject((JObject) null, 
            		new object[] {});
            JObjectArray __array = new JObjectArray(__obj); 
            return (BatchStatusENUM[]) __array.Elements;
        }

        public static BatchStatusENUM valueOf(java.lang.String arg0) {
            BatchStatusENUM __ret = new BatchStatusENUM(valueOf_mid2.CallObject((JObject) null, 
                    new object[] {arg0}));
            return __ret;
        }

        /// <summary>
        /// The argument is a java.lang.Integer wrapper rather than a C# int, so a C# value has to
        /// be boxed into that wrapper first.
        /// </summary>
        public static BatchStatusENUM getEnumByCode(java.lang.Integer arg0) {
            BatchStatusENUM __ret = new BatchStatusENUM(getEnumByCode_mid3.CallObject((JObject) null, 
                    new object[] {arg0}));
            return __ret;
        }

        public int getCode() {
            int __ret = getCode_mid4.CallInt((JObject) this, new object[] {});
            return __ret;
        }
    }
}
