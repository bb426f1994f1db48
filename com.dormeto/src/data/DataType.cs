/*
 * Wraps a Java enum type for use from C#. The static constructor looks up the Java class and its
 * static values and valueOf methods once, and each wrapper method forwards its call through those
 * handles and wraps the Java reference that comes back. The wrapper keeps no state besides the
 * wrapped object.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.data {
    public sealed class DataType : java.lang.Enum {
        private static readonly JClass clazz;
        private static readonly JMethod values_mid0;
        private static readonly JMethod valueOf_mid1;
        static DataType() {
            clazz = JClass.ForName("com/dormeto/data/DataType");
            values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/data/DataType;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/data/DataType;");
        }

        protected DataType(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public DataType(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}


        /// <summary>
        /// This is a static Java call, so the target is null. The returned Java array is converted
        /// through JObjectArray, and its elements are cast to DataType[].
        /// </summary>
        public static DataType[] values() {
            JObject __obj = values_mid0.CallObject((JObject) null, 
            		new object[] {});
            JObjectArray __array = new JObjectArray(__obj); 
            return (DataType[]) __array.Elements;
        }

        public static DataType valueOf(java.lang.String arg0) {
            DataType __ret = new DataType(valueOf_mid1.CallObject((JObject) null, new object[] {arg0}));
            return __ret;
        }
    }
}
