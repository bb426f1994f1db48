using Caffeine.Jni;


namespace java.net
{
    // A JNI implementation of java.net.HttpRetryException
    public class HttpRetryException : java.io.IOException
    {
        // Construct a new java.net.HttpRetryException instance.
        public HttpRetryException(java.lang.String arg0, int arg1) : base(ctor0, arg0, arg1)
        {
        }
        // Construct a new java.net.HttpRetryException instance.
        public HttpRetryException(java.lang.String arg0, int arg1, java.lang.String arg2) : base(ctor1, arg0, arg1, arg2)
        {
        }

        // Construct a protected java.net.HttpRetryException instance.
        protected HttpRetryException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        // Permit a java.net.HttpRetryException instance to be cast to a J type.
        public HttpRetryException(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/net/HttpRetryException");

        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;I)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;ILjava/lang/String;)V");
        private static readonly JMethod getLocation_mid0 = clazz.GetMethod("getLocation", "()Ljava/lang/String;");
        private static readonly JMethod getReason_mid1 = clazz.GetMethod("getReason", "()Ljava/lang/String;");
        private static readonly JMethod responseCode_mid2 = clazz.GetMethod("responseCode", "()I");

        // Returns the java.net.HttpRetryException class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }

        // Link to Java public java.lang.String java.net.HttpRetryException.getLocation()
        public virtual java.lang.String getLocation()
        {
            // The location string is wrapped from whatever reference Java returns. It is set only
            // through the three-argument constructor.
            java.lang.String objRetVal = new java.lang.String(getLocation_mid0.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public java.lang.String java.net.HttpRetryException.getReason()
        public virtual java.lang.String getReason()
        {
            java.lang.String objRetVal = new java.lang.String(getReason_mid1.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public int java.net.HttpRetryException.responseCode()
        public virtual int responseCode()
        {
            int retVal = responseCode_mid2.CallInt((JObject)this);

            return retVal;
        }
    }
}
