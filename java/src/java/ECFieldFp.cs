/*
 * Wraps Java's java.security.spec.ECFieldFp, the prime-field form of ECField. The static
 * constructor resolves the class, its BigInteger constructor and four methods once. Instances
 * either create a new Java object from a prime or wrap an existing reference. The class is not
 * sealed and its methods are virtual, so subclasses can pass their own constructor ID through the
 * protected constructor and override calls.
 */
using System;
using Caffeine.Jni;
namespace java {
    namespace security {
        namespace spec {
            public class ECFieldFp : java.lang.Object, ECField {
                static readonly JClass clazz;
                static readonly JConstructor ctor0;
                static readonly JMethod getFieldSize_mid0;
                static readonly JMethod getP_mid1;
                static readonly JMethod equals_mid2;
                static readonly JMethod hashCode_mid3;
                static ECFieldFp() {
                    clazz = JClass.ForName("java/security/spec/ECFieldFp");
                    // "(Ljava/math/BigInteger;)V" selects the Java constructor that takes a single
                    // BigInteger.
                    ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;)V");
                    getFieldSize_mid0 = clazz.GetMethod("getFieldSize", "()I");
                    getP_mid1 = clazz.GetMethod("getP", "()Ljava/math/BigInteger;");
                    equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
                    hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
                }
                /// <summary>
                /// Builds a new Java ECFieldFp by calling ctor0 with the given BigInteger, unlike
                /// the JObject constructor, which only wraps an existing object.
                /// </summary>
                public ECFieldFp( java.math.BigInteger arg0) : base(ctor0, new object[]{arg0}) {}
                /// <summary>
                /// Lets a subclass create its Java object through a different constructor ID with
                /// its own arguments.
                /// </summary>
                protected ECFieldFp(JConstructor ctr, params object[] args) : base(ctr, args) {}
                public ECFieldFp(JObject other) : base(other) {}
                public static JClass JClass {
                    get {
                        return clazz;
                    }
                }
                public virtual System.Int32 getFieldSize() {
                    System.Int32 __ret = getFieldSize_mid0.CallInt(this, new object[]{ });
                    return __ret;
                }
                public virtual java.math.BigInteger getP() {
                    java.math.BigInteger __ret = new java.math.BigInteger(getP_mid1.CallObject(this, new object[]{ }));
                    return __ret;
                }
                /// <summary>
                /// Overrides the inherited C# equals and hashCode so that both use the Java
                /// object's own ECFieldFp implementations.
                /// </summary>
                public override System.Boolean equals( java.lang.Object arg0) {
                    System.Boolean __ret = equals_mid2.CallBoolean(this, new object[]{ arg0 });
                    return __ret;
                }
                public override System.Int32 hashCode() {
                    System.Int32 __ret = hashCode_mid3.CallInt(this, new object[]{ });
                    return __ret;
                }
            }
        }
    }
}
