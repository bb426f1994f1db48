using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.constants {
    /// <summary>
    /// Wraps a Java object that implements MXiCallback; no callback methods are bound in this type.
    /// </summary>
    public sealed class MXiCallbackJNIImpl : java.lang.Object, com.dormeto.mxi.constants.MXiCallback {
        private static readonly JClass clazz;
        static MXiCallbackJNIImpl() {
            // Looks up the interface type MXiCallback, so any implementing object can be wrapped.
            clazz = JClass.ForName("com/dormeto/mxi/constants/MXiCallback");
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public MXiCallbackJNIImpl(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}
    }
}
