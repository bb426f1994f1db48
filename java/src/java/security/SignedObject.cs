/*
 * Wraps java/security/SignedObject. Construction signs the given serializable object on the Java
 * side with the private key and Signature engine passed in. The accessors and verify forward to
 * that Java object through handles the static constructor caches once. Object and string results
 * come back in new C# wrappers, and the signature comes back as a C# byte array.
 */
using Caffeine.Jni;

namespace java.security {

    
    public sealed class SignedObject : java.lang.Object, java.io.Serializable {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        private static readonly JMethod getObject_mid0;
        
        
        private static readonly JMethod getSignature_mid1;
        
        
        private static readonly JMethod verify_mid2;
        
        
        private static readonly JMethod getAlgorithm_mid3;
        
        
        static SignedObject() {
            clazz = JClass.ForName("java/security/SignedObject");
            ctor0 = clazz.GetConstructor("(Ljava/io/Serializable;Ljava/security/PrivateKey;Ljava/security/Signature;)V");
            getObject_mid0 = clazz.GetMethod("getObject", "()Ljava/lang/Object;");
            // The descriptor "()[B" marks a method that takes no arguments and returns a Java byte
            // array.
            getSignature_mid1 = clazz.GetMethod("getSignature", "()[B");
            verify_mid2 = clazz.GetMethod("verify", "(Ljava/security/PublicKey;Ljava/security/Signature;)Z");
            getAlgorithm_mid3 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
        }
        
        public SignedObject(java.io.Serializable arg0, PrivateKey arg1, Signature arg2) : 
                base(ctor0, arg0, arg1, arg2) {
        }
        
        protected SignedObject(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public SignedObject(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public java.lang.Object getObject() {
            return new java.lang.Object(getObject_mid0.CallObject(this));
        }
        
        /// <summary>
        /// Reads the returned Java byte array through JByteArray and casts its Elements to byte[].
        /// </summary>
        public byte[] getSignature() {
            unchecked {
                JByteArray jByteArray = new JByteArray(getSignature_mid1.CallObject(this));
                return ((byte[])(jByteArray.Elements));
            }
        }
        
        /// <summary>
        /// Verification runs in Java with the given public key and Signature engine, and only the
        /// boolean result comes back.
        /// </summary>
        public bool verify(PublicKey arg0, Signature arg1) {
            return verify_mid2.CallBoolean(this, arg0, arg1);
        }
        
        public java.lang.String getAlgorithm() {
            return new java.lang.String(getAlgorithm_mid3.CallObject(this));
        }
    }
}
