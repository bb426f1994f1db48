using Caffeine.Jni;


namespace java.net
{
    // A JNI implementation of java.net.UnknownHostException
    public class UnknownHostException : java.io.IOException
    {
        // Construct a new java.net.UnknownHostException instance.
        public UnknownHostException(java.lang.String arg0) : base(ctor0, arg0)
        {
        }
        // Construct a new java.net.UnknownHostException instance.
        public UnknownHostException() : base(ctor1)
        {
        }

        // Construct a protected java.net.UnknownHostException instance.
        protected UnknownHostException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        // Permit a java.net.UnknownHostException instance to be cast to a J type.
        public UnknownHostException(JObject other) : base(other)
        {
        }

        /// <summary>
        /// The Java exception object is created through these constructors. The .NET object wraps
        /// that Java instance.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/net/UnknownHostException");

        /// <summary>
        /// ctor0 takes the message string and ctor1 takes no arguments. The public constructors
        /// pick between them by their .NET parameter lists.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");

        // Returns the java.net.UnknownHostException class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
