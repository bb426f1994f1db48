/*
 * Wraps a Java object implementing java/security/interfaces/RSAPublicKey. The static constructor
 * sets serialVersionUID and resolves five getters on the interface. Each .NET method calls its
 * handle on the wrapped object and converts the result: BigInteger and String references are
 * wrapped, and the byte array is read through JByteArray.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.math;
using java.security;
using java.security.spec;
using java.security.interfaces;

namespace java.security.interfaces
{
    public sealed class RSAPublicKeyJNIImpl : java.lang.Object, RSAPublicKey
    {
        private readonly static JClass clazz;
        public readonly static long serialVersionUID;
        private readonly static JMethod getPublicExponent_mid0;
        private readonly static JMethod getEncoded_mid1;
        private readonly static JMethod getAlgorithm_mid2;
        private readonly static JMethod getFormat_mid3;
        private readonly static JMethod getModulus_mid4;
        static RSAPublicKeyJNIImpl()
        {
            serialVersionUID = -8727434096241101194L;
            clazz = JClass.ForName("java/security/interfaces/RSAPublicKey");
            getPublicExponent_mid0 = clazz.GetMethod("getPublicExponent","()Ljava/math/BigInteger;");
            getEncoded_mid1 = clazz.GetMethod("getEncoded","()[B");
            getAlgorithm_mid2 = clazz.GetMethod("getAlgorithm","()Ljava/lang/String;");
            getFormat_mid3 = clazz.GetMethod("getFormat","()Ljava/lang/String;");
            getModulus_mid4 = clazz.GetMethod("getModulus","()Ljava/math/BigInteger;");
        }
        public RSAPublicKeyJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        public BigInteger getPublicExponent()
        {
            // The exponent is returned as a new java.math BigInteger wrapper on every call.
            BigInteger ret = new BigInteger(
                getPublicExponent_mid0.CallObject(this));
            return ret;
        }
        
        public byte[] getEncoded()
        {
            // The ()[B result is a Java byte array; JByteArray wraps it, and its Elements are cast
            // to byte[] for .NET callers.
            JByteArray ret = new JByteArray(getEncoded_mid1.CallObject(this));
            return (byte[])ret.Elements;
        }
        
        public java.lang.String getAlgorithm()
        {
            // The algorithm name comes back as a java.lang.String wrapper, not a System.String.
            java.lang.String ret = new java.lang.String(
                getAlgorithm_mid2.CallObject(this));
            return ret;
        }
        
        public java.lang.String getFormat()
        {
            // Uses its own handle; getAlgorithm and getFormat share a descriptor, so only the
            // method name tells them apart.
            java.lang.String ret = new java.lang.String(
                getFormat_mid3.CallObject(this));
            return ret;
        }
        
        public BigInteger getModulus()
        {
            // Same as getPublicExponent, but bound to the getModulus handle.
            BigInteger ret = new BigInteger(
                getModulus_mid4.CallObject(this));
            return ret;
        }
        
    }
}
