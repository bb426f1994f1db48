namespace javax.naming {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.naming.NameNotFoundException"/>.
    /// </summary>
    /// <remarks>
    /// This exception is thrown when a component of the name cannot be resolved.
    /// </remarks>
    public class NameNotFoundException : NamingException {

        /// <summary>
        /// No methods are resolved, because the accessors all come from the NamingException base
        /// class.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;

        static NameNotFoundException()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/NameNotFoundException");
            // The message form is the first handle (ctor0), and the empty form is the second
            // (ctor1).
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }

        /// <summary>
        /// Constructs a <see cref="NameNotFoundException"/> with the specified <paramref name="arg0"/>.
        /// </summary>
        public NameNotFoundException(global::java.lang.String arg0) : base(ctor0, arg0)
        {
        }

        /// <summary>
        /// Constructs a <see cref="NameNotFoundException"/>.
        /// </summary>
        public NameNotFoundException() : base(ctor1)
        {
        }

        /// <summary>
        /// Initializes a "derived" class from a constructor and arguments.
        /// </summary>
        protected NameNotFoundException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Contructs a <see cref="NameNotFoundException"/> from an existing object.
        /// </summary>
        public NameNotFoundException(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

    }

}
