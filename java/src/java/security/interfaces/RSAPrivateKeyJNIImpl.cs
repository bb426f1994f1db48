/*
 * Wraps any Java object implementing java.security.interfaces.RSAPrivateKey. The method handles
 * are looked up on the interface, so JNI dispatches each call to whatever class the wrapped object
 * has. Each getter forwards to Java and wraps the result, and instances come only from an existing
 * reference.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.security.interfaces {
  public sealed class RSAPrivateKeyJNIImpl : global::java.lang.Object, RSAPrivateKey {
    private static readonly new JClass clazz = JClass.ForName("java/security/interfaces/RSAPrivateKey");
    public static new readonly long serialVersionUID = 5187144804936595022L;
    public new static JClass JClass {
      get {
        return clazz;
      }
    }
    /// <summary>
    /// getPrivateExponent and getModulus both return Ljava/math/BigInteger;, so they go through
    /// CallObject and a BigInteger wrapper. getEncoded's [B result needs the array path below.
    /// </summary>
    private static readonly JMethod getPrivateExponent_mid0 = clazz.GetMethod("getPrivateExponent", "()Ljava/math/BigInteger;");
    private static readonly JMethod getEncoded_mid1 = RSAPrivateKeyJNIImpl.clazz.GetMethod("getEncoded", "()[B");
    private static readonly JMethod getAlgorithm_mid2 = RSAPrivateKeyJNIImpl.clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
    private static readonly JMethod getFormat_mid3 = RSAPrivateKeyJNIImpl.clazz.GetMethod("getFormat", "()Ljava/lang/String;");
    private static readonly JMethod getModulus_mid4 = clazz.GetMethod("getModulus", "()Ljava/math/BigInteger;");
    public RSAPrivateKeyJNIImpl(JObject other) : base(other) {
    }
    public global::java.math.BigInteger getPrivateExponent() {
      return new global::java.math.BigInteger(getPrivateExponent_mid0.CallObject(this));
    }

    /// <summary>
    /// [B in the descriptor is a Java byte array. The returned reference is wrapped in a
    /// JByteArray, and its Elements are handed back as byte[] through a cast via object.
    /// </summary>
    public byte[] getEncoded() {
      return (byte[])(object)new JByteArray(getEncoded_mid1.CallObject(this)).Elements;
    }

    public global::java.lang.String getAlgorithm() {
      return new global::java.lang.String(getAlgorithm_mid2.CallObject(this));
    }

    public global::java.lang.String getFormat() {
      return new global::java.lang.String(getFormat_mid3.CallObject(this));
    }

    public global::java.math.BigInteger getModulus() {
      return new global::java.math.BigInteger(getModulus_mid4.CallObject(this));
    }
  }
}
