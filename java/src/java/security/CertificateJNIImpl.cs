/*
 * Wraps a Java object seen through the java.security.Certificate interface. It binds the
 * interface's seven instance methods once and forwards each call with this as the receiver.
 * Returned keys and principals are wrapped in PublicKeyJNIImpl and PrincipalJNIImpl, so callers
 * see only the interfaces; the getFormat and toString(bool) results become java.lang.String
 * proxies. No constructor is bound, so instances come only from wrapping existing Java references.
 */
using System;
using Caffeine.Jni;

namespace java.security {
    public sealed class CertificateJNIImpl : java.lang.Object, Certificate {
        private static readonly JClass clazz;
        private static readonly JMethod toString_mid0;
        private static readonly JMethod decode_mid1;
        private static readonly JMethod encode_mid2;
        private static readonly JMethod getPublicKey_mid3;
        private static readonly JMethod getFormat_mid4;
        private static readonly JMethod getPrincipal_mid5;
        private static readonly JMethod getGuarantor_mid6;
        static CertificateJNIImpl() {
            clazz = JClass.ForName("java/security/Certificate");
            // Bound with a boolean parameter (Z), so this is a different overload from the
            // toString() inherited from Object.
            toString_mid0 = clazz.GetMethod("toString", "(Z)Ljava/lang/String;");
            decode_mid1 = clazz.GetMethod("decode", "(Ljava/io/InputStream;)V");
            encode_mid2 = clazz.GetMethod("encode", "(Ljava/io/OutputStream;)V");
            getPublicKey_mid3 = clazz.GetMethod("getPublicKey", "()Ljava/security/PublicKey;");
            getFormat_mid4 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");
            getPrincipal_mid5 = clazz.GetMethod("getPrincipal", "()Ljava/security/Principal;");
            getGuarantor_mid6 = clazz.GetMethod("getGuarantor", "()Ljava/security/Principal;");
        }
        public CertificateJNIImpl(JObject other) : base(other) {}
        public static JClass JClass { get { return clazz; } }
        public java.lang.String toString(bool arg0) {
            return new java.lang.String(toString_mid0.CallObject(this, arg0));
        }
        /// <summary>
        /// decode and encode return void (V): the Java side reads from or writes to the given
        /// stream, and nothing comes back to C#.
        /// </summary>
        public void decode(java.io.InputStream arg0) {
            decode_mid1.CallVoid(this, arg0);
        }
        public void encode(java.io.OutputStream arg0) {
            encode_mid2.CallVoid(this, arg0);
        }
        /// <summary>
        /// The returned key reference is wrapped in a new PublicKeyJNIImpl.
        /// </summary>
        public PublicKey getPublicKey() {
            return new PublicKeyJNIImpl(getPublicKey_mid3.CallObject(this));
        }
        public java.lang.String getFormat() {
            return new java.lang.String(getFormat_mid4.CallObject(this));
        }
        /// <summary>
        /// getPrincipal and getGuarantor share a return type, and each result is wrapped in a new
        /// PrincipalJNIImpl.
        /// </summary>
        public Principal getPrincipal() {
            return new PrincipalJNIImpl(getPrincipal_mid5.CallObject(this));
        }
        public Principal getGuarantor() {
            return new PrincipalJNIImpl(getGuarantor_mid6.CallObject(this));
        }
    }
}
