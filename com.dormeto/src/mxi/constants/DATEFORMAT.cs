using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.constants {
    /// <summary>
    /// Exposes only construction of the Java DATEFORMAT type; no members are bound here.
    /// </summary>
    public class DATEFORMAT : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static DATEFORMAT() {
            clazz = JClass.ForName("com/dormeto/mxi/constants/DATEFORMAT");
            ctor0 = clazz.GetConstructor("()V");
        }

        /// <summary>
        /// Creates a Java instance through its no-argument constructor.
        /// </summary>
        public DATEFORMAT() : 
                base(ctor0, new object[] {}) {
        }

        protected DATEFORMAT(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public DATEFORMAT(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}
    }
}
