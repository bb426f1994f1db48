/*
 * Exposes a Java IOException subclass with three constructors. They map to Java constructors that
 * take a message, a message and a cause, or a cause alone, and the remaining two constructors wrap
 * existing references.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.scaleupgrader.exceptions {
  public class SCPException : java.io.IOException {
    static readonly JClass clazz = JClass.ForName ("com/dormeto/scaleupgrader/exceptions/SCPException");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
    static readonly JConstructor ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Throwable;)V");
    static readonly JConstructor ctor2 = clazz.GetConstructor ("(Ljava/lang/Throwable;)V");
    public SCPException (java.lang.String arg0) : base (ctor0, arg0) {}
    public SCPException (java.lang.String arg0, java.lang.Throwable arg1) : base (ctor1, arg0, arg1) {}
    /// <summary>
    /// Passes only the cause; the Java constructor decides what message, if any, results.
    /// </summary>
    public SCPException (java.lang.Throwable arg0) : base (ctor2, arg0) {}
    protected SCPException (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public SCPException (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
  } // SCPException
} //namespace
