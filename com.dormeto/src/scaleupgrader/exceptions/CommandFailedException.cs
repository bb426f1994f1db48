/*
 * Exposes a Java IOException subclass to C#. Each public constructor picks the Java constructor
 * whose signature matches its arguments: a message, a message with a cause, or a cause alone.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.scaleupgrader.exceptions {
  public class CommandFailedException : java.io.IOException {
    static readonly JClass clazz = JClass.ForName ("com/dormeto/scaleupgrader/exceptions/CommandFailedException");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
    static readonly JConstructor ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Throwable;)V");
    static readonly JConstructor ctor2 = clazz.GetConstructor ("(Ljava/lang/Throwable;)V");
    public CommandFailedException (java.lang.String arg0) : base (ctor0, arg0) {}
    public CommandFailedException (java.lang.String arg0, java.lang.Throwable arg1) : base (ctor1, arg0, arg1) {}
    public CommandFailedException (java.lang.Throwable arg0) : base (ctor2, arg0) {}
    protected CommandFailedException (JConstructor ctr, params object[] args) : base (ctr, args) {}
    /// <summary>
    /// Wraps an exception object that already exists in Java, without creating a new Java object.
    /// </summary>
    public CommandFailedException (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
  } // CommandFailedException
} //namespace
