/*
 * Wraps an existing Java object typed by the java.security.spec.AlgorithmParameterSpec interface.
 * The Java class is resolved once in the static constructor, and no methods are bound, so the
 * wrapper only carries the reference and the class handle.
 */
using System;
using Caffeine.Jni;
namespace java {
    namespace security {
        namespace spec {
            public sealed class AlgorithmParameterSpecJNIImpl : java.lang.Object, AlgorithmParameterSpec {
                static readonly JClass clazz;
                static AlgorithmParameterSpecJNIImpl() {
                    clazz = JClass.ForName("java/security/spec/AlgorithmParameterSpec");
                }
                public AlgorithmParameterSpecJNIImpl(JObject other) : base(other) {}
                public static JClass JClass {
                    get {
                        return clazz;
                    }
                }
            }
        }
    }
}
