/*
 * Mirrors the Exception wrapper for the Java runtime exception class. Four constructor handles are
 * looked up once in the static constructor, and each public constructor hands its handle and
 * arguments up the base chain.
 */
using System;

using Caffeine.Jni;

namespace java.lang {
  public class RuntimeException : Exception {
    static RuntimeException() {
      clazz = JClass.ForName("java/lang/RuntimeException");
      ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
      ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
      ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
      ctor3 = clazz.GetConstructor("()V");
    }

    public RuntimeException(Throwable arg0) : base(ctor0, arg0) {
    }

    public RuntimeException(String arg0, Throwable arg1) : base(ctor1, arg0, arg1) {
    }

    public RuntimeException(String arg0) : base(ctor2, arg0) {
    }

    public RuntimeException() : base(ctor3) {
    }

    /// <summary>
    /// Example: new RuntimeException(msg) passes ctor2 and msg through Exception, Throwable and
    /// Object to JObject, so the Java instance is built with this class's handle and not
    /// Exception's.
    /// </summary>
    protected RuntimeException(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public RuntimeException(JObject other) : base(other) {
    }

    public static JClass JClass => clazz;

    private static readonly JClass clazz;

    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JConstructor ctor2;
    private static readonly JConstructor ctor3;
  }
}
