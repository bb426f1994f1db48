/*
 * Wraps an existing Java object that implements java.security.interfaces.ECKey. The getParams
 * method ID is resolved once against the interface, and each call returns the parameters wrapped
 * in a C# ECParameterSpec.
 */
using Caffeine.Jni;
using java.security.spec;
using System;

namespace java.security.interfaces {
    public sealed class ECKeyJNIImpl : java.lang.Object, ECKey {
        static readonly JClass clazz;

        static readonly JMethod getParams_mid0;

        static ECKeyJNIImpl() {
            clazz = JClass.ForName("java/security/interfaces/ECKey");

            getParams_mid0 = clazz.GetMethod("getParams", "()Ljava/security/spec/ECParameterSpec;");
        }

        public ECKeyJNIImpl(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public ECParameterSpec getParams() {
            return new ECParameterSpec(getParams_mid0.CallObject(this));
        }
        
    }
}
