using Caffeine.Jni;


namespace java.net
{
    // A JNI implementation of java.net.BindException
    public class BindException : SocketException
    {
        // Construct a new java.net.BindException instance.
        public BindException(java.lang.String arg0) : base(ctor0, arg0)
        {
        }
        // Construct a new java.net.BindException instance.
        public BindException() : base(ctor1)
        {
        }

        // Construct a protected java.net.BindException instance.
        protected BindException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        // Permit a java.net.BindException instance to be cast to a J type.
        public BindException(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/net/BindException");

        /// <summary>
        /// ctor0 takes a message and ctor1 takes no arguments. The protected constructor passes
        /// them up to SocketException.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");

        // Returns the java.net.BindException class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }
    }


}
