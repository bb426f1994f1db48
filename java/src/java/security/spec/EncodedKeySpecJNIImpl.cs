/*
 * Concrete wrapper that lets an existing Java EncodedKeySpec object be used as the .NET
 * EncodedKeySpec. It resolves getFormat on that class and overrides the .NET getFormat to forward
 * to it.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.security.spec
{
    public sealed class EncodedKeySpecJNIImpl : EncodedKeySpec
    {
        private readonly static JClass clazz;
        private readonly static JMethod getFormat_mid1;
        static EncodedKeySpecJNIImpl()
        {
            clazz = JClass.ForName("java/security/spec/EncodedKeySpec");
            getFormat_mid1 = clazz.GetMethod("getFormat","()Ljava/lang/String;");
        }
        public EncodedKeySpecJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        
        public override java.lang.String getFormat()
        {
            // The format name is returned as a java.lang.String wrapper.
            java.lang.String ret = new java.lang.String(getFormat_mid1.CallObject(this));
            return ret;
        }
        
    }
}
