/*
 * Wraps a Java object implementing java/security/interfaces/DSAKey so .NET code can use it through
 * the DSAKey interface. getParams is resolved on the interface once and called on the wrapped
 * object.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.security;
using java.security.interfaces;

namespace java.security.interfaces
{
    public sealed class DSAKeyJNIImpl : java.lang.Object, DSAKey
    {
        private readonly static JClass clazz;
        private readonly static JMethod getParams_mid0;
        static DSAKeyJNIImpl()
        {
            clazz = JClass.ForName("java/security/interfaces/DSAKey");
            getParams_mid0 = clazz.GetMethod("getParams","()Ljava/security/interfaces/DSAParams;");
        }
        public DSAKeyJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        public DSAParams getParams()
        {
            // The parameters are returned in DSAParamsJNIImpl, a new wrapper on each call.
            DSAParamsJNIImpl ret = new DSAParamsJNIImpl(
                getParams_mid0.CallObject(this));
            return ret;
        }
        
    }
}
