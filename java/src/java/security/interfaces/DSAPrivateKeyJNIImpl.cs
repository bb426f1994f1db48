/*
 * Presents a Java DSA private key to C# through DSAPrivateKey and the key interfaces it extends.
 * Each getter is forwarded over JNI to a handle resolved on the Java DSAPrivateKey interface.
 * Object results are wrapped in C# types, and the encoded key is unwrapped through JByteArray.
 */
namespace java.security.interfaces
{
    using Caffeine.Jni;

    public sealed class DSAPrivateKeyJNIImpl : global::java.lang.Object, DSAPrivateKey, DSAKey, global::java.security.PrivateKey, global::java.security.Key, global::java.io.Serializable
    {
        public static readonly long serialVersionUID = 7776497482533790279L;
        static readonly JClass clazz = JClass.ForName("java/security/interfaces/DSAPrivateKey");
        /// <summary>
        /// getX returns a java.math.BigInteger, which is wrapped on the C# side rather than
        /// converted to a .NET number.
        /// </summary>
        static readonly JMethod getX_mid0 = clazz.GetMethod("getX", "()Ljava/math/BigInteger;");
        static readonly JMethod getParams_mid1 = clazz.GetMethod("getParams", "()Ljava/security/interfaces/DSAParams;");
        static readonly JMethod getEncoded_mid2 = clazz.GetMethod("getEncoded", "()[B");
        static readonly JMethod getAlgorithm_mid3 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
        static readonly JMethod getFormat_mid4 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");

        public DSAPrivateKeyJNIImpl(JObject other) : base(other)
        {
        }
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public global::java.math.BigInteger getX()
        {
            global::java.math.BigInteger jresult = new global::java.math.BigInteger(getX_mid0.CallObject(this));
            return jresult;
        }
        public DSAParams getParams()
        {
            // The parameters come back wrapped in DSAParamsJNIImpl and are exposed only through
            // the DSAParams interface.
            DSAParamsJNIImpl jresult = new DSAParamsJNIImpl(getParams_mid1.CallObject(this));
            return (DSAParams)jresult;
        }
        public byte[] getEncoded()
        {
            // The descriptor ()[B means a Java byte array; JByteArray wraps it, and its Elements
            // are cast to byte[] for the caller.
            JByteArray jarr = new JByteArray(getEncoded_mid2.CallObject(this));
            return (byte[])jarr.Elements;
        }
        public global::java.lang.String getAlgorithm()
        {
            global::java.lang.String jresult = new global::java.lang.String(getAlgorithm_mid3.CallObject(this));
            return jresult;
        }
        public global::java.lang.String getFormat()
        {
            global::java.lang.String jresult = new global::java.lang.String(getFormat_mid4.CallObject(this));
            return jresult;
        }
    }
}
