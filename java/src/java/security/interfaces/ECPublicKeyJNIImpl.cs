/*
 * Exposes to C# any Java object that implements ECPublicKey. The method handles are resolved on
 * the interface, so getW, getParams and the general key methods reach the wrapped object's own
 * class. Results are wrapped as ECPoint, ECParameterSpec or java.lang.String, or returned as a
 * byte[] taken from a JByteArray.
 */
using Caffeine.Jni;
using java.lang;
using java.security.spec;
namespace java.security.interfaces {
    public sealed class ECPublicKeyJNIImpl : Object, ECPublicKey {
        private static readonly JClass clazz;
        public static readonly long serialVersionUID;
        private static readonly JMethod getW_mid0;
        private static readonly JMethod getEncoded_mid1;
        private static readonly JMethod getAlgorithm_mid2;
        private static readonly JMethod getFormat_mid3;
        private static readonly JMethod getParams_mid4;
        static ECPublicKeyJNIImpl() {
            serialVersionUID = -3314988629879632826L;
            clazz = JClass.ForName("java/security/interfaces/ECPublicKey");
            getW_mid0 = clazz.GetMethod("getW", "()Ljava/security/spec/ECPoint;");
            // [B is the JNI descriptor for a Java byte array, which comes back as a single array
            // reference.
            getEncoded_mid1 = clazz.GetMethod("getEncoded", "()[B");
            getAlgorithm_mid2 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
            getFormat_mid3 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
            getParams_mid4 = clazz.GetMethod("getParams", "()Ljava/security/spec/ECParameterSpec;");
        }
        public ECPublicKeyJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public ECPoint getW() {
            ECPoint ret = new ECPoint(getW_mid0.CallObject(this));
            return ret;
        }
        public byte[] getEncoded() {
            // The returned reference is wrapped in JByteArray, and its Elements are cast to
            // byte[]. The cast compiles for any type of Elements but throws at run time if the
            // value is not a byte[].
            JByteArray arr = new JByteArray(getEncoded_mid1.CallObject(this));
            return (byte[])arr.Elements;
        }
        public java.lang.String getAlgorithm() {
            java.lang.String ret = new java.lang.String(getAlgorithm_mid2.CallObject(this));
            return ret;
        }
        public java.lang.String getFormat() {
            java.lang.String ret = new java.lang.String(getFormat_mid3.CallObject(this));
            return ret;
        }
        public ECParameterSpec getParams() {
            ECParameterSpec ret = new ECParameterSpec(getParams_mid4.CallObject(this));
            return ret;
        }
    }
}
