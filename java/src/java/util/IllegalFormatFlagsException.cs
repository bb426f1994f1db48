/*
 * Wraps the Java IllegalFormatFlagsException through JNI. The static constructor resolves the
 * class, its String constructor and two methods once, and each method forwards to the Java object
 * and wraps the string it returns.
 */
namespace java.util {
    /*
* This is an auto-generated class. Please do not modify this file.
* Signature: java.util.IllegalFormatFlagsException
*/
    public class IllegalFormatFlagsException : IllegalFormatException {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod getFlags_mid0;
        private static readonly Caffeine.Jni.JMethod getMessage_mid1;
        static IllegalFormatFlagsException() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/IllegalFormatFlagsException"); // clazz
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V"); // ctor0
            getFlags_mid0 = clazz.GetMethod("getFlags", "()Ljava/lang/String;");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }
        /// <summary>
        /// Creates a new Java exception from the flags string arg0 through the resolved
        /// constructor.
        /// </summary>
        public IllegalFormatFlagsException(java.lang.String arg0) : base(ctor0, arg0) { }
        protected IllegalFormatFlagsException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }
        public IllegalFormatFlagsException(Caffeine.Jni.JObject other) : base(other) { }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Returns the flags held by the Java exception, wrapped in a new String.
        /// </summary>
        public virtual java.lang.String getFlags() {
            java.lang.String return_;
            return_ = new java.lang.String(getFlags_mid0
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        /// <summary>
        /// Overrides getMessage so that the text comes from the Java object's own getMessage rather
        /// than from the base wrapper.
        /// </summary>
        public override java.lang.String getMessage() {
            java.lang.String return_;
            return_ = new java.lang.String(getMessage_mid1
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
    }
}
