/*
 * Exposes the Java org.w3c.dom.ranges.RangeException to C#, with its two short error codes and
 * constructors that either build a new Java exception or wrap an existing one.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.ranges {
  public class RangeException : java.lang.RuntimeException {
    public static readonly short BAD_BOUNDARYPOINTS_ERR = 1;

    public static readonly short INVALID_NODE_TYPE_ERR = 2;

    private static readonly JClass clazz = JClass.ForName("org/w3c/dom/ranges/RangeException");

    public static JClass JClass {
      get { return clazz; }
    }


    private static readonly JConstructor ctor0 = clazz.GetConstructor("(SLjava/lang/String;)V");

    public RangeException(short arg0, java.lang.String arg1) : base(ctor0, arg0, arg1) {}

    protected RangeException(JConstructor ctr, params object[] args) : base(ctr, args) {}

    public RangeException(JObject other) : base(other) { }
  }
}
