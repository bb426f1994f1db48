/*
 * Wraps java.security.KeyPairGenerator for C#. The C# class is abstract, so the static factories
 * wrap the Java results in KeyPairGeneratorJNIImpl, the concrete subclass below. Instance methods
 * forward to handles resolved by JNI descriptor. The four initialize overloads are told apart only
 * by their descriptors, and two of them, together with generateKeyPair, override
 * KeyPairGeneratorSpi members. Key pairs come back wrapped in new KeyPair objects.
 */
using Caffeine.Jni;
using java.lang;
using java.security.spec;
namespace java.security {
    public abstract class KeyPairGenerator : KeyPairGeneratorSpi {
        private static readonly JClass clazz;
        private static readonly JMethod getInstance_mid0;
        private static readonly JMethod getInstance_mid1;
        private static readonly JMethod getInstance_mid2;
        private static readonly JMethod initialize_mid3;
        private static readonly JMethod initialize_mid4;
        private static readonly JMethod getAlgorithm_mid5;
        private static readonly JMethod getProvider_mid6;
        private static readonly JMethod genKeyPair_mid7;
        private static readonly JMethod initialize_mid8;
        private static readonly JMethod initialize_mid9;
        private static readonly JMethod generateKeyPair_mid10;
        static KeyPairGenerator() {
            clazz = JClass.ForName("java/security/KeyPairGenerator");
            // The three factories differ only in how the provider is given: not at all, by name as
            // a second String, or as a Provider object.
            getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;)Ljava/security/KeyPairGenerator;");
            getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/KeyPairGenerator;");
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Provider;)Ljava/security/KeyPairGenerator;");
            // (I)V takes a bare int key size. mid8 pairs the same int with a SecureRandom.
            initialize_mid3 = clazz.GetMethod("initialize", "(I)V");
            initialize_mid4 = clazz.GetMethod("initialize", "(Ljava/security/spec/AlgorithmParameterSpec;)V");
            getAlgorithm_mid5 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
            getProvider_mid6 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
            genKeyPair_mid7 = clazz.GetMethod("genKeyPair", "()Ljava/security/KeyPair;");
            initialize_mid8 = clazz.GetMethod("initialize", "(ILjava/security/SecureRandom;)V");
            initialize_mid9 = clazz.GetMethod("initialize", "(Ljava/security/spec/AlgorithmParameterSpec;Ljava/security/SecureRandom;)V");
            generateKeyPair_mid10 = clazz.GetMethod("generateKeyPair", "()Ljava/security/KeyPair;");
        }
        protected KeyPairGenerator(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public KeyPairGenerator(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public static KeyPairGenerator getInstance(java.lang.String arg0) {
            // The target is null because getInstance is static in Java, and the returned Java
            // object is adopted by the concrete KeyPairGeneratorJNIImpl.
            KeyPairGenerator ret = new KeyPairGeneratorJNIImpl(getInstance_mid0.CallObject(null, arg0));
            return ret;
        }
        public static KeyPairGenerator getInstance(java.lang.String arg0, java.lang.String arg1) {
            KeyPairGenerator ret = new KeyPairGeneratorJNIImpl(getInstance_mid1.CallObject(null, arg0, arg1));
            return ret;
        }
        public static KeyPairGenerator getInstance(java.lang.String arg0, Provider arg1) {
            KeyPairGenerator ret = new KeyPairGeneratorJNIImpl(getInstance_mid2.CallObject(null, arg0, arg1));
            return ret;
        }
        public virtual void initialize(int arg0) {
            initialize_mid3.CallVoid(this, arg0);
        }
        public virtual void initialize(AlgorithmParameterSpec arg0) {
            initialize_mid4.CallVoid(this, arg0);
        }
        public virtual java.lang.String getAlgorithm() {
            java.lang.String ret = new java.lang.String(getAlgorithm_mid5.CallObject(this));
            return ret;
        }
        public Provider getProvider() {
            Provider ret = new ProviderJNIImpl(getProvider_mid6.CallObject(this));
            return ret;
        }
        /// <summary>
        /// genKeyPair and generateKeyPair use separate handles, and each wraps whatever its Java
        /// method returns in a new KeyPair.
        /// </summary>
        public KeyPair genKeyPair() {
            KeyPair ret = new KeyPair(genKeyPair_mid7.CallObject(this));
            return ret;
        }
        /// <summary>
        /// This overrides the KeyPairGeneratorSpi member, so code that holds this object as a
        /// KeyPairGeneratorSpi also reaches the Java initialize(int, SecureRandom).
        /// </summary>
        public override void initialize(int arg0, SecureRandom arg1) {
            initialize_mid8.CallVoid(this, arg0, arg1);
        }
        public override void initialize(AlgorithmParameterSpec arg0, SecureRandom arg1) {
            initialize_mid9.CallVoid(this, arg0, arg1);
        }
        public override KeyPair generateKeyPair() {
            KeyPair ret = new KeyPair(generateKeyPair_mid10.CallObject(this));
            return ret;
        }
    }
    /// <summary>
    /// This concrete sealed subclass lets a Java reference be wrapped even though KeyPairGenerator
    /// is abstract. It adds only its own class handle, resolved to the same Java class, and
    /// inherits every forwarding method.
    /// </summary>
    public sealed class KeyPairGeneratorJNIImpl : KeyPairGenerator {
        private static readonly JClass clazz;
        static KeyPairGeneratorJNIImpl() {
            clazz = JClass.ForName("java/security/KeyPairGenerator");
        }
        public KeyPairGeneratorJNIImpl(JObject other) : base(other) { }
    }
}
