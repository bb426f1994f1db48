/*
 * Holds two groups of integer codes, four type codes and six index codes, all set in the static
 * constructor. It also wraps the matching Java class, which can be created through its no-argument
 * constructor.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.constants {
    public class REMOVEPROGRESS : java.lang.Object {
        private static readonly JClass clazz;
        /// <summary>
        /// The type codes run from 0 to 3 and the index codes from 0 to 5, so the groups overlap.
        /// For example, 0 is both SCALE_TYPE and SR_INDEX, and a value alone doesn't say which
        /// group it belongs to.
        /// </summary>
        public static readonly int SCALE_TYPE;
        public static readonly int STORE_TYPE;
        public static readonly int UB_TYPE;
        public static readonly int COMM_TYPE;
        public static readonly int SR_INDEX;
        public static readonly int SBI_INDEX;
        public static readonly int SB_INDEX;
        public static readonly int SS_INDEX;
        public static readonly int SCALE_INDEX;
        public static readonly int FINAL_INDEX;
        private static readonly JConstructor ctor0;
        /// <summary>
        /// These fields are static readonly rather than const, so they are assigned at run time
        /// here and cannot serve as case labels in a switch.
        /// </summary>
        static REMOVEPROGRESS() {
            SCALE_TYPE = 0;
            STORE_TYPE = 1;
            UB_TYPE = 2;
            COMM_TYPE = 3;
            SR_INDEX = 0;
            SBI_INDEX = 1;
            SB_INDEX = 2;
            SS_INDEX = 3;
            SCALE_INDEX = 4;
            FINAL_INDEX = 5;
            clazz = JClass.ForName("com/dormeto/mxi/constants/REMOVEPROGRESS");
            ctor0 = clazz.GetConstructor("()V");
        }

        public REMOVEPROGRESS() : 
                base(ctor0, new object[] {}) {
        }

        protected REMOVEPROGRESS(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public REMOVEPROGRESS(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}
    }
}
