/*
 * Wraps the Java AuthenticationFailedException, a subclass of IOException, so C# code can create
 * it or hold one thrown from Java. The static constructor binds three Java constructors: one
 * taking a message, one taking a message and a cause, and one taking a cause. Each public
 * constructor creates a new Java exception through the constructor with the matching signature.
 * The JObject constructor wraps an existing Java exception without creating one.
 */
namespace com.dormeto.scaleupgrader.exceptions {
    public class AuthenticationFailedException : java.io.IOException {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        static AuthenticationFailedException() {
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/scaleupgrader/exceptions/AuthenticationFailedException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
        }
        /// <summary>
        /// Creates the Java exception through the constructor that takes only a message.
        /// </summary>
        public AuthenticationFailedException(java.lang.String arg0) : base(ctor0, new object[]{arg0}) {
        }
        /// <summary>
        /// Creates the Java exception with both a message and a cause through the two-argument
        /// constructor.
        /// </summary>
        public AuthenticationFailedException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, new object[]{arg0, arg1}) {
        }
        /// <summary>
        /// Creates the Java exception through the constructor that takes only a cause.
        /// </summary>
        public AuthenticationFailedException(java.lang.Throwable arg0) : base(ctor2, new object[]{arg0}) {
        }
        /// <summary>
        /// Lets subclasses choose which Java constructor runs and with which arguments.
        /// </summary>
        protected AuthenticationFailedException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public AuthenticationFailedException(Caffeine.Jni.JObject other) : base(other) {
        }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
