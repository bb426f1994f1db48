/*
 * Wraps the Java EOFException class. The class and its no-argument and String constructors are
 * looked up once by descriptor. Each C# constructor forwards the chosen handle to the IOException
 * base.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;
#region Imports
using jmethodID = System.IntPtr;
using EOFException = java.io.EOFException;
using IOException = java.io.IOException;
using String = java.lang.String;
#endregion
namespace java.io
{
  public class EOFException : IOException
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;

    static EOFException()
    {
      clazz = JClass.ForName("java/io/EOFException");
      ctor0 = clazz.GetConstructor("()V");
      ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }

    public EOFException() : base(ctor0, Array.Empty<object>())
    {
    }

    public EOFException(global::java.lang.String arg0) : base(ctor1, arg0)
    {
    }

    /// <summary>
    /// Lets a subclass pass its own constructor handle and arguments straight through, bypassing
    /// the two handles cached here.
    /// </summary>
    protected EOFException(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    public EOFException(JObject other) : base(other)
    {
    }

    public static JClass JClass
    {
      get { return clazz; }
    }
  }
}
