namespace mxi.bridge.memory.exceptions
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'src/main/java/mxi/bridge/memory/exceptions/RetryFailedException.java'.
    /// </summary>
    public class RetryFailedException : MXiServerException
    {
        /// <summary>
        /// The Java class path uses the mxi/bridge/memory/exceptions package, which matches the C#
        /// namespace, not the com.dormeto packages.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("mxi/bridge/memory/exceptions/RetryFailedException");
        private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
        /// <summary>
        /// Both the no-argument and message constructors are bound. The message one sets the Java
        /// exception's message.
        /// </summary>
        private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");

        public RetryFailedException() 
            : base(ctor0, new object[]{})
        {
        }

        public RetryFailedException(java.lang.String arg0) 
            : base(ctor1, new object[]{arg0})
        {
        }

        protected RetryFailedException(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        /// <summary>
        /// Lets a Java RetryFailedException that has already been thrown be handled as this type,
        /// which derives from MXiServerException.
        /// </summary>
        public RetryFailedException(JObject other) 
            : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
