/*
 * Wraps the Java exception class so managed code can create instances through its JNI constructors
 * or adopt an existing reference. The static constructor resolves the class and four constructor
 * handles once, before any instance is built.
 */
using System;

using Caffeine.Jni;

namespace java.lang {
  public class Exception : Throwable {
    /// <summary>
    /// Each descriptor string selects one Java overload; for example "(Ljava/lang/String;)V" takes
    /// a String and returns void.
    /// </summary>
    static Exception() {
      clazz = JClass.ForName("java/lang/Exception");
      ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
      ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
      ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
      ctor3 = clazz.GetConstructor("()V");
    }

    public Exception(Throwable arg0) : base(ctor0, arg0) {
    }

    public Exception(String arg0, Throwable arg1) : base(ctor1, arg0, arg1) {
    }

    public Exception(String arg0) : base(ctor2, arg0) {
    }

    public Exception() : base(ctor3) {
    }

    protected Exception(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public Exception(JObject other) : base(other) {
    }

    public static JClass JClass => clazz;

    private static readonly JClass clazz;

    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JConstructor ctor2;
    private static readonly JConstructor ctor3;
  }
}
