/*
 * Wraps the Java UnavailableTaskException, a subclass of IOException, for C# code. The static
 * constructor binds the Java constructors that take a message, a message and a cause, or a cause
 * alone. Each public constructor creates a new Java exception through the one with the matching
 * signature, while the JObject constructor wraps an exception that already exists.
 */
namespace com.dormeto.scaleupgrader.exceptions {
    public class UnavailableTaskException : java.io.IOException {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        static UnavailableTaskException() {
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/scaleupgrader/exceptions/UnavailableTaskException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
        }
        /// <summary>
        /// Creates the Java exception through the constructor that takes only a message.
        /// </summary>
        public UnavailableTaskException(java.lang.String arg0) : base(ctor0, new object[]{arg0}) {
        }
        public UnavailableTaskException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, new object[]{arg0, arg1}) {
        }
        /// <summary>
        /// Creates the Java exception through the constructor that takes only a cause.
        /// </summary>
        public UnavailableTaskException(java.lang.Throwable arg0) : base(ctor2, new object[]{arg0}) {
        }
        /// <summary>
        /// Lets subclasses run any Java constructor with their own arguments.
        /// </summary>
        protected UnavailableTaskException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public UnavailableTaskException(Caffeine.Jni.JObject other) : base(other) {
        }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
