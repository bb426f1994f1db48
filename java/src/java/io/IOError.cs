/*
 * Wraps the Java IOError class, which extends Error rather than IOException. Only the constructor
 * that takes a Throwable cause is resolved, so building a new instance always requires a cause
 * argument.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;
#region Imports
using jmethodID = System.IntPtr;
using IOError = java.io.IOError;
using Throwable = java.lang.Throwable;
#endregion
namespace java.io
{
  public class IOError : java.lang.Error
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;

    static IOError()
    {
      clazz = JClass.ForName("java/io/IOError");
      ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
    }

    public IOError(Throwable arg0) : base(ctor0, arg0)
    {
    }

    protected IOError(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    public IOError(JObject other) : base(other)
    {
    }

    public static JClass JClass
    {
      get { return clazz; }
    }
  }
}
