/*
 * Wraps Java's signature classes so C# code can call them over JNI. Each type resolves its Java
 * class and method IDs once in a static constructor, and each method forwards to the Java object
 * it holds, wrapping object results in new wrapper objects. A caller gets a Signature from a
 * getInstance factory, which wraps the Java result in the sealed SignatureJNIImpl. The caller then
 * calls initSign or initVerify, feeds data through update, and finishes with sign or verify. The
 * other sealed JNIImpl types wrap existing Java objects that implement PublicKey and
 * PrivilegedExceptionAction.
 */
using global::Caffeine.Jni;

namespace java.security {
    /// <summary>
    /// Base wrapper that Signature derives from; it exposes the class handle and clone.
    /// </summary>
    public abstract class SignatureSpi : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod clone_mid0;
        /// <summary>
        /// Runs once before the type is first used. A method ID is looked up by name plus JNI
        /// descriptor, so "()Ljava/lang/Object;" means no parameters and a java.lang.Object result.
        /// </summary>
        static SignatureSpi() {
            clazz = JClass.ForName("java/security/SignatureSpi");
            ctor0 = clazz.GetConstructor("()V");
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        }

        /// <summary>
        /// Because the class is abstract, this constructor only runs under a subclass; it calls the
        /// Java no-argument constructor with an empty argument array.
        /// </summary>
        public SignatureSpi() : base(ctor0, new object[0]) {
        }

        /// <summary>
        /// Lets a subclass create the Java object through its own constructor ID and arguments.
        /// </summary>
        protected SignatureSpi(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>
        /// Takes an existing Java object instead of calling a Java constructor, which is how
        /// results returned from Java are wrapped.
        /// </summary>
        public SignatureSpi(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        /// <summary>
        /// Virtual so Signature can replace it with a call through its own method ID; the result
        /// comes back as a plain java.lang.Object wrapper.
        /// </summary>
        public virtual java.lang.Object clone() {
            java.lang.Object __fresult = new java.lang.Object(clone_mid0.CallObject(this));
            return __fresult;
        }
    }
    /// <summary>
    /// The C# side offers only a protected constructor and a JObject constructor, so instances come
    /// from getInstance or from wrapping an existing handle.
    /// </summary>
    public abstract class Signature : SignatureSpi {
        private static readonly JClass clazz;
        private static readonly JMethod getInstance_mid0;
        private static readonly JMethod getInstance_mid1;
        private static readonly JMethod getInstance_mid2;
        private static readonly JMethod verify_mid3;
        private static readonly JMethod verify_mid4;
        private static readonly JMethod update_mid5;
        private static readonly JMethod update_mid6;
        private static readonly JMethod update_mid7;
        private static readonly JMethod update_mid8;
        private static readonly JMethod getAlgorithm_mid9;
        private static readonly JMethod getParameters_mid10;
        private static readonly JMethod getParameter_mid11;
        private static readonly JMethod getProvider_mid12;
        private static readonly JMethod sign_mid13;
        private static readonly JMethod sign_mid14;
        private static readonly JMethod setParameter_mid15;
        private static readonly JMethod setParameter_mid16;
        private static readonly JMethod initSign_mid17;
        private static readonly JMethod initSign_mid18;
        private static readonly JMethod initVerify_mid19;
        private static readonly JMethod initVerify_mid20;
        private static readonly JMethod toString_mid21;
        private static readonly JMethod clone_mid22;
        /// <summary>
        /// Several Java overloads share a name, so each gets its own field and is told apart only
        /// by descriptor. For example, verify_mid3 uses "([BII)Z" (byte array, offset, length,
        /// boolean result) and verify_mid4 uses "([B)Z".
        /// </summary>
        static Signature() {
            clazz = JClass.ForName("java/security/Signature");
            // GetStaticMethod is used for the three getInstance overloads because they are called
            // without a receiver.
            getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Provider;)Ljava/security/Signature;");
            getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/Signature;");
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;)Ljava/security/Signature;");
            verify_mid3 = clazz.GetMethod("verify", "([BII)Z");
            verify_mid4 = clazz.GetMethod("verify", "([B)Z");
            update_mid5 = clazz.GetMethod("update", "([B)V");
            update_mid6 = clazz.GetMethod("update", "([BII)V");
            update_mid7 = clazz.GetMethod("update", "(Ljava/nio/ByteBuffer;)V");
            update_mid8 = clazz.GetMethod("update", "(B)V");
            getAlgorithm_mid9 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
            getParameters_mid10 = clazz.GetMethod("getParameters", "()Ljava/security/AlgorithmParameters;");
            getParameter_mid11 = clazz.GetMethod("getParameter", "(Ljava/lang/String;)Ljava/lang/Object;");
            getProvider_mid12 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
            sign_mid13 = clazz.GetMethod("sign", "()[B");
            sign_mid14 = clazz.GetMethod("sign", "([BII)I");
            setParameter_mid15 = clazz.GetMethod("setParameter", "(Ljava/security/spec/AlgorithmParameterSpec;)V");
            setParameter_mid16 = clazz.GetMethod("setParameter", "(Ljava/lang/String;Ljava/lang/Object;)V");
            initSign_mid17 = clazz.GetMethod("initSign", "(Ljava/security/PrivateKey;Ljava/security/SecureRandom;)V");
            initSign_mid18 = clazz.GetMethod("initSign", "(Ljava/security/PrivateKey;)V");
            initVerify_mid19 = clazz.GetMethod("initVerify", "(Ljava/security/PublicKey;)V");
            initVerify_mid20 = clazz.GetMethod("initVerify", "(Ljava/security/cert/Certificate;)V");
            toString_mid21 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            clone_mid22 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        }

        protected Signature(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public Signature(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        /// <summary>
        /// Static call, so the receiver passed is null. The result is wrapped in the sealed
        /// SignatureJNIImpl because the abstract Signature cannot be instantiated. This overload
        /// takes a Provider object; the next one takes a provider name.
        /// </summary>
        public static Signature getInstance(java.lang.String arg0, Provider arg1) {
            var __fresult = new SignatureJNIImpl(getInstance_mid0.CallObject(null, arg0, arg1));
            return __fresult;
        }

        public static Signature getInstance(java.lang.String arg0, java.lang.String arg1) {
            var __fresult = new SignatureJNIImpl(getInstance_mid1.CallObject(null, arg0, arg1));
            return __fresult;
        }

        /// <summary>
        /// With only the algorithm name, Java picks the provider itself.
        /// </summary>
        public static Signature getInstance(java.lang.String arg0) {
            var __fresult = new SignatureJNIImpl(getInstance_mid2.CallObject(null, arg0));
            return __fresult;
        }

        /// <summary>
        /// Checks the signature held in arg0, starting at offset arg1 and running for arg2 bytes,
        /// against the data passed to update since initVerify; for example, arg1 = 4 and arg2 = 64
        /// read bytes 4 through 67.
        /// </summary>
        public bool verify(byte[] arg0, int arg1, int arg2) {
            var __result = verify_mid3.CallBoolean(this, arg0, arg1, arg2);
            return __result;
        }

        public bool verify(byte[] arg0) {
            var __result = verify_mid4.CallBoolean(this, arg0);
            return __result;
        }

        /// <summary>
        /// The four update overloads add data to what will be signed or verified, so they need an
        /// earlier initSign or initVerify on the Java object.
        /// </summary>
        public void update(byte[] arg0) {
            update_mid5.CallVoid(this, arg0);
            return;
        }

        public void update(byte[] arg0, int arg1, int arg2) {
            update_mid6.CallVoid(this, arg0, arg1, arg2);
            return;
        }

        public void update(java.nio.ByteBuffer arg0) {
            update_mid7.CallVoid(this, arg0);
            return;
        }

        /// <summary>
        /// Feeds a single byte.
        /// </summary>
        public void update(byte arg0) {
            update_mid8.CallVoid(this, arg0);
            return;
        }

        public java.lang.String getAlgorithm() {
            java.lang.String __fresult = new java.lang.String(getAlgorithm_mid9.CallObject(this));
            return __fresult;
        }

        public AlgorithmParameters getParameters() {
            AlgorithmParameters __fresult = new AlgorithmParameters(getParameters_mid10.CallObject(this));
            return __fresult;
        }

        public java.lang.Object getParameter(java.lang.String arg0) {
            java.lang.Object __fresult = new java.lang.Object(getParameter_mid11.CallObject(this, arg0));
            return __fresult;
        }

        /// <summary>
        /// The Provider handle is wrapped in ProviderJNIImpl rather than Provider.
        /// </summary>
        public Provider getProvider() {
            var __fresult = new ProviderJNIImpl(getProvider_mid12.CallObject(this));
            return __fresult;
        }

        /// <summary>
        /// The returned Java byte array is read through JByteArray, and its Elements are turned
        /// into byte[] by a cast through object.
        /// </summary>
        public byte[] sign() {
            var __array = new JByteArray(sign_mid13.CallObject(this));
            var __result = (byte[])(object)__array.Elements;
            return __result;
        }

        /// <summary>
        /// Writes the signature into arg0 starting at offset arg1, with arg2 bytes available, and
        /// returns how many bytes were written.
        /// </summary>
        public int sign(byte[] arg0, int arg1, int arg2) {
            var __result = sign_mid14.CallInt(this, arg0, arg1, arg2);
            return __result;
        }

        public void setParameter(java.security.spec.AlgorithmParameterSpec arg0) {
            setParameter_mid15.CallVoid(this, arg0);
            return;
        }

        public void setParameter(java.lang.String arg0, java.lang.Object arg1) {
            setParameter_mid16.CallVoid(this, arg0, arg1);
            return;
        }

        /// <summary>
        /// Puts the Java object into signing mode with the given private key; this overload also
        /// supplies the SecureRandom the algorithm draws randomness from.
        /// </summary>
        public void initSign(PrivateKey arg0, SecureRandom arg1) {
            initSign_mid17.CallVoid(this, arg0, arg1);
            return;
        }

        public void initSign(PrivateKey arg0) {
            initSign_mid18.CallVoid(this, arg0);
            return;
        }

        public void initVerify(PublicKey arg0) {
            initVerify_mid19.CallVoid(this, arg0);
            return;
        }

        /// <summary>
        /// Takes the verification key from the certificate rather than from a bare PublicKey.
        /// </summary>
        public void initVerify(java.security.cert.Certificate arg0) {
            initVerify_mid20.CallVoid(this, arg0);
            return;
        }

        public override java.lang.String toString() {
            java.lang.String __fresult = new java.lang.String(toString_mid21.CallObject(this));
            return __fresult;
        }

        /// <summary>
        /// Overrides SignatureSpi.clone so the call goes through the method ID resolved on
        /// java/security/Signature.
        /// </summary>
        public override java.lang.Object clone() {
            java.lang.Object __fresult = new java.lang.Object(clone_mid22.CallObject(this));
            return __fresult;
        }
    }
    /// <summary>
    /// Sealed concrete subclass that gives the abstract Signature a type the factories can
    /// instantiate; its static constructor resolves the same Java class as Signature.
    /// </summary>
    public sealed class SignatureJNIImpl : Signature {
        private static readonly JClass clazz;
        static SignatureJNIImpl() {
            clazz = JClass.ForName("java/security/Signature");
        }

        public SignatureJNIImpl(JObject other) : base(other) {
        }
    }
    /// <summary>
    /// Its only constructor takes a JObject, so it wraps Java objects that already implement
    /// PublicKey.
    /// </summary>
    public sealed class PublicKeyJNIImpl : java.lang.Object, PublicKey, Key, java.io.Serializable {
        private static readonly JClass clazz;
        public static readonly long serialVersionUID;
        private static readonly JMethod getEncoded_mid0;
        private static readonly JMethod getAlgorithm_mid1;
        private static readonly JMethod getFormat_mid2;
        static PublicKeyJNIImpl() {
            // The serialization version is kept in a public static field and set here once, next
            // to the method IDs.
            serialVersionUID = 7187392471159151072L;
            clazz = JClass.ForName("java/security/PublicKey");
            getEncoded_mid0 = clazz.GetMethod("getEncoded", "()[B");
            getAlgorithm_mid1 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
            getFormat_mid2 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
        }

        public PublicKeyJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        /// <summary>
        /// Reads the key's encoded bytes from the returned Java byte array in the same way as
        /// Signature.sign.
        /// </summary>
        public byte[] getEncoded() {
            var __array = new JByteArray(getEncoded_mid0.CallObject(this));
            var __result = (byte[])(object)__array.Elements;
            return __result;
        }

        public java.lang.String getAlgorithm() {
            java.lang.String __fresult = new java.lang.String(getAlgorithm_mid1.CallObject(this));
            return __fresult;
        }

        public java.lang.String getFormat() {
            java.lang.String __fresult = new java.lang.String(getFormat_mid2.CallObject(this));
            return __fresult;
        }
    }
    /// <summary>
    /// Wraps an existing Java PrivilegedExceptionAction so its run method can be called from C#.
    /// </summary>
    public sealed class PrivilegedExceptionActionJNIImpl : java.lang.Object, PrivilegedExceptionAction {
        private static readonly JClass clazz;
        private static readonly JMethod run_mid0;
        static PrivilegedExceptionActionJNIImpl() {
            clazz = JClass.ForName("java/security/PrivilegedExceptionAction");
            run_mid0 = clazz.GetMethod("run", "()Ljava/lang/Object;");
        }

        public PrivilegedExceptionActionJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        /// <summary>
        /// Runs the Java action and returns its result as a plain java.lang.Object wrapper.
        /// </summary>
        public java.lang.Object run() {
            java.lang.Object __fresult = new java.lang.Object(run_mid0.CallObject(this));
            return __fresult;
        }
    }
}
