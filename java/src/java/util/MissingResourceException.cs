/*
 * Wraps the Java MissingResourceException so C# code can create one or read its details over JNI.
 */
namespace java.util {
 using System;
 using System.CodeDom.Compiler;
 using Caffeine.Jni;
 
 public class MissingResourceException : java.lang.RuntimeException {
  private static readonly JClass clazz = JClass.ForName("java/util/MissingResourceException");
  /// <summary>
  /// This descriptor takes three strings, and the public constructor passes its arguments to it in
  /// the same order.
  /// </summary>
  private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
  private static readonly JMethod getKey_mid0 = clazz.GetMethod("getKey", "()Ljava/lang/String;");
  private static readonly JMethod getClassName_mid1 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
  
  /// <summary>
  /// In the Java class the three strings are the message, the class name and the key, in that
  /// order.
  /// </summary>
  public MissingResourceException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2): base(ctor0, arg0, arg1, arg2) {}
  protected MissingResourceException(JConstructor ctr, params object[] args): base(ctr, args) {}
  public MissingResourceException(JObject other): base(other) {}
  public static JClass JClass { get { return clazz; } }
 
  public virtual java.lang.String getKey() {
   // Each call wraps the returned Java reference in a new java.lang.String.
   return new java.lang.String(getKey_mid0.CallObject(this));
  }
 
  public virtual java.lang.String getClassName() {
   return new java.lang.String(getClassName_mid1.CallObject(this));
  }
 }
}
