namespace java.math {
    /// <summary>
    /// Wraps Java's java.math.MutableBigInteger and exposes only toString; no public constructor is
    /// bound, so instances come only from wrapping an existing JVM reference.
    /// </summary>
    internal class MutableBigInteger : java.lang.Object {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod toString_mid0;
        static MutableBigInteger() {
            clazz = Caffeine.Jni.JClass.ForName("java/math/MutableBigInteger");
            // Looked up on this class, so toString dispatches on the Java object's runtime type.
            toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }
        protected MutableBigInteger(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>Implementing constructor. No JVM side effect.</summary>
        public MutableBigInteger(Caffeine.Jni.JObject other) : base(other) {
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
            // The Java string reference is wrapped directly without a null check.
            java.lang.String a = new java.lang.String(toString_mid0.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return a;
        }
    }
}
