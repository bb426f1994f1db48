/*
 * Wraps the JVM class java/math/SignedMutableBigInteger through JNI: the static constructor looks
 * up the class and its toString method once, and toString forwards to that method on the wrapped
 * Java object.
 */
namespace java.math {
    internal class SignedMutableBigInteger : MutableBigInteger {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod toString_mid0;
        static SignedMutableBigInteger() {
            clazz = Caffeine.Jni.JClass.ForName("java/math/SignedMutableBigInteger");
            toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }
        /// <summary>
        /// Passes a JVM constructor handle and its arguments unchanged to the base class.
        /// </summary>
        protected SignedMutableBigInteger(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>Implementing constructor. No JVM side effect.</summary>
        public SignedMutableBigInteger(Caffeine.Jni.JObject other) : base(other) {
        }
        /// <summary>Internal JCS Methods</summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>Returns a string representation of this object.</summary>
        /// <returns>      a string representation of this object.</returns>
        public override java.lang.String toString() {
            // Uses this class's own toString method handle, not the base class's, and wraps the
            // returned JVM string in a java.lang.String.
            java.lang.String a = new java.lang.String(toString_mid0.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return a;
        }
    }
}
