/*
 * Wraps an existing Java object typed by the java.security.spec.KeySpec interface. The class is
 * resolved once at type initialization, and no methods are bound.
 */
using System;
using Caffeine.Jni;
namespace java {
    namespace security {
        namespace spec {
            public sealed class KeySpecJNIImpl : java.lang.Object, KeySpec {
                static readonly JClass clazz;
                static KeySpecJNIImpl() {
                    clazz = JClass.ForName("java/security/spec/KeySpec");
                }
                public KeySpecJNIImpl(JObject other) : base(other) {}
                public static JClass JClass {
                    get {
                        return clazz;
                    }
                }
            }
        }
    }
}
