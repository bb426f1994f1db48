/*
 * Wraps a Java object, built from a java.lang.Class, that maps byte codes back to enum constants.
 * The constructor hands the class to Java, and get forwards each lookup to the Java instance.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.constants {
    public class ReverseEnumMap : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod get_mid0;
        static ReverseEnumMap() {
            clazz = JClass.ForName("com/dormeto/mxi/constants/ReverseEnumMap");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Class;)V");
            get_mid0 = clazz.GetMethod("get", "(B)Ljava/lang/Enum;");
        }

        public ReverseEnumMap(java.lang.Class arg0) : 
                base(ctor0, new object[] {arg0}) {
        }

        protected ReverseEnumMap(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public ReverseEnumMap(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}

        /// <summary>
        /// The result is typed as the base java.lang.Enum and wrapped in EnumJNIImpl, so a caller
        /// that wants a specific enum wrapper has to wrap the returned object itself.
        /// </summary>
        public virtual java.lang.Enum get(byte arg0) {
            java.lang.Enum __ret = new java.lang.EnumJNIImpl(
                    get_mid0.CallObject((JObject) this, new object[] {arg0}));
            return __ret;
        }
    }
}
