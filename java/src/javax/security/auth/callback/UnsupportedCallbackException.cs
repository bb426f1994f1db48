namespace javax.security.auth.callback {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.security.auth.callback.UnsupportedCallbackException"/>.
    /// </summary>
    /// <remarks>
    /// CallbackHandler is unable to support the specified Callback parameter.
    /// </remarks>
    public class UnsupportedCallbackException : global::java.lang.Exception {

        /// <summary>
        /// Two constructor handles, so the Java exception can be created either with or without a
        /// message.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod getCallback_mid0;

        static UnsupportedCallbackException()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/callback/UnsupportedCallbackException");
            // The single-argument form takes only the callback that could not be handled.
            ctor0 = clazz.GetConstructor("(Ljavax/security/auth/callback/Callback;)V");
            // The message comes second, after the callback, in the same order as the public
            // constructor below.
            ctor1 = clazz.GetConstructor("(Ljavax/security/auth/callback/Callback;Ljava/lang/String;)V");
            getCallback_mid0 = clazz.GetMethod("getCallback", "()Ljavax/security/auth/callback/Callback;");
        }

        /// <summary>
        /// Constructs a <see cref="UnsupportedCallbackException"/> with the specified <paramref name="arg0"/>.
        /// </summary>
        public UnsupportedCallbackException(Callback arg0) : base(ctor0, arg0)
        {
        }

        /// <summary>
        /// Constructs a <see cref="UnsupportedCallbackException"/> with the specified <paramref name="arg0"/> and <paramref name="arg1"/>.
        /// </summary>
        public UnsupportedCallbackException(Callback arg0, global::java.lang.String arg1) : base(ctor1, arg0, arg1)
        {
        }

        /// <summary>
        /// Initializes a "derived" class from a constructor and arguments.
        /// </summary>
        protected UnsupportedCallbackException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Contructs a <see cref="UnsupportedCallbackException"/> from an existing object.
        /// </summary>
        public UnsupportedCallbackException(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // class javax.security.auth.callback.Callback getCallback();
        // ()Ljavax/security/auth/callback/Callback;
        public virtual Callback getCallback()
        {
            // The Java method returns the Callback interface, so the result is wrapped with the
            // interface wrapper and not as a concrete callback class.
            CallbackJNIImpl result = new CallbackJNIImpl(getCallback_mid0.CallObject(this)); return result;
        }

    }

}
