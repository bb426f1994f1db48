using Caffeine.Jni;


namespace java.net
{
    // A JNI implementation of java.net.MalformedURLException
    public class MalformedURLException : java.io.IOException
    {
        // Construct a new java.net.MalformedURLException instance.
        public MalformedURLException() : base(ctor0)
        {
        }
        // Construct a new java.net.MalformedURLException instance.
        public MalformedURLException(java.lang.String arg0) : base(ctor1, arg0)
        {
        }

        // Construct a protected java.net.MalformedURLException instance.
        protected MalformedURLException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        // Permit a java.net.MalformedURLException instance to be cast to a J type.
        public MalformedURLException(JObject other) : base(other)
        {
        }

        /// <summary>
        /// The class is resolved on first use. A failed lookup therefore surfaces when the type
        /// initializes.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/net/MalformedURLException");

        /// <summary>
        /// Here the order is reversed from UnknownHostException. ctor0 is the constructor with no
        /// arguments, and ctor1 takes the message.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");

        // Returns the java.net.MalformedURLException class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
