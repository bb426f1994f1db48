/*
 * Represents the Java TransformerFactoryConfigurationError as a C# error type backed by a Java
 * object. The static constructor resolves the class, its four constructors and three methods once,
 * before any instance is built. Each public constructor hands the matching constructor handle and
 * its arguments to the base Error. Each accessor calls its Java method on the wrapped object and
 * wraps the result.
 */
using System;
using Caffeine.Jni;
using java.lang;
using javax.xml.transform;
namespace javax.xml.transform {
public class TransformerFactoryConfigurationError : java.lang.Error {
  static JClass clazz;
  static JConstructor ctor0;
  static JConstructor ctor1;
  static JConstructor ctor2;
  static JConstructor ctor3;
  static JMethod getException_mid0;
  static JMethod getCause_mid1;
  static JMethod getMessage_mid2;
  static TransformerFactoryConfigurationError() {
    clazz = JClass.ForName("javax/xml/transform/TransformerFactoryConfigurationError");
    // Descriptor order is exception then message, and the two-argument public constructor passes
    // its arguments in that same order.
    ctor0 = clazz.GetConstructor("(Ljava/lang/Exception;Ljava/lang/String;)V");
    ctor1 = clazz.GetConstructor("(Ljava/lang/Exception;)V");
    ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
    ctor3 = clazz.GetConstructor("()V");
    getException_mid0 = clazz.GetMethod("getException", "()Ljava/lang/Exception;");
    getCause_mid1 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
    getMessage_mid2 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
  }

  public TransformerFactoryConfigurationError(java.lang.Exception arg0,java.lang.String arg1) : base(ctor0,(JObject)arg0,(JObject)arg1) {
  }

  public TransformerFactoryConfigurationError(java.lang.Exception arg0) : base(ctor1,(JObject)arg0) {
  }

  public TransformerFactoryConfigurationError(java.lang.String arg0) : base(ctor2,(JObject)arg0) {
  }

  public TransformerFactoryConfigurationError() : base(ctor3) {
  }

  /// <summary>
  /// Lets a subclass supply its own Java constructor handle and arguments.
  /// </summary>
  protected TransformerFactoryConfigurationError(JConstructor ctr,params object[] args): base(ctr, args) {
  }

  public TransformerFactoryConfigurationError(JObject other) : base(other) {
  }

  public static new JClass JClass {
    get {
      return clazz;
    }
  }
  public virtual java.lang.Exception getException() {
    // A new wrapper is made on each call, so repeated calls give distinct C# objects.
    java.lang.Exception __result = new java.lang.Exception(getException_mid0.CallObject(this));
    return __result;
  }

  public override java.lang.Throwable getCause() {
    java.lang.Throwable __result = new java.lang.Throwable(getCause_mid1.CallObject(this));
    return __result;
  }

  public override java.lang.String getMessage() {
    java.lang.String __result = new java.lang.String(getMessage_mid2.CallObject(this));
    return __result;
  }
}
}
