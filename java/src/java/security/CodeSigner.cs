/*
 * Exposes the Java class java/security/CodeSigner, which is built from a certification path and a
 * Timestamp. Its static constructor looks up one constructor and five methods on the class. The
 * public constructor hands its two arguments and ctor0 to the base, and each getter or Object
 * override forwards to its method handle and wraps any returned reference in a C# wrapper type.
 * equals, hashCode and toString override the base members, so comparison and printing go through
 * the Java implementations.
 */
using System;
using Caffeine.Jni;
namespace java.security
{

    // ==================================================================
    // CodeSigner
    // ==================================================================
    public sealed partial class CodeSigner : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getSignerCertPath_mid0;
        private static readonly JMethod getTimestamp_mid1;
        private static readonly JMethod equals_mid2;
        private static readonly JMethod toString_mid3;
        private static readonly JMethod hashCode_mid4;

        static CodeSigner()
        {
            clazz = JClass.ForName("java/security/CodeSigner");
            // The signature fixes the order: the CertPath comes first and the Timestamp second,
            // matching arg0 and arg1 in the public constructor below.
            ctor0 = clazz.GetConstructor("(Ljava/security/cert/CertPath;Ljava/security/Timestamp;)V");
            getSignerCertPath_mid0 = clazz.GetMethod("getSignerCertPath", "()Ljava/security/cert/CertPath;");
            getTimestamp_mid1 = clazz.GetMethod("getTimestamp", "()Ljava/security/Timestamp;");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
        }

        public CodeSigner(java.security.cert.CertPath arg0, Timestamp arg1) : base(ctor0, arg0, arg1)
        {
        }

        protected CodeSigner(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public CodeSigner(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public java.security.cert.CertPath getSignerCertPath()
        {
            // The call yields only an object reference, so it is wrapped in CertPathJNIImpl and
            // returned as the CertPath type.
            java.security.cert.CertPathJNIImpl result = new java.security.cert.CertPathJNIImpl(getSignerCertPath_mid0.CallObject(this));
            return result;
        }

        public Timestamp getTimestamp()
        {
            Timestamp result = new Timestamp(getTimestamp_mid1.CallObject(this));
            return result;
        }

        public override bool equals(java.lang.Object arg0)
        {
            // The argument is passed unchanged to the Java equals, so equality is decided on the
            // Java side, not by any C# comparison.
            bool result = equals_mid2.CallBoolean(this, arg0);
            return result;
        }

        public override java.lang.String toString()
        {
            java.lang.String result = new java.lang.String(toString_mid3.CallObject(this));
            return result;
        }

        public override int hashCode()
        {
            int result = hashCode_mid4.CallInt(this);
            return result;
        }

    }
}
