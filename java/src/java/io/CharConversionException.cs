/*
 * Wraps the Java CharConversionException class so C# code can create and hold its instances. The
 * static constructor resolves the class and its two constructors by JNI descriptor. Each public C#
 * constructor then hands the matching handle and its arguments to the IOException base.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;
#region Imports
using jmethodID = System.IntPtr;
using CharConversionException = java.io.CharConversionException;
using IOException = java.io.IOException;
using String = java.lang.String;
#endregion
namespace java.io
{
  public class CharConversionException : IOException
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;

    /// <summary>
    /// Runs once, before the type is first used. If a lookup throws, C# reports a
    /// TypeInitializationException whenever this type is touched afterwards.
    /// </summary>
    static CharConversionException()
    {
      clazz = JClass.ForName("java/io/CharConversionException");
      ctor0 = clazz.GetConstructor("()V");
      ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }

    public CharConversionException() : base(ctor0, Array.Empty<object>())
    {
    }

    public CharConversionException(global::java.lang.String arg0) : base(ctor1, arg0)
    {
    }

    protected CharConversionException(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    /// <summary>
    /// Wraps an existing Java object instead of constructing a new one, so no constructor handle is
    /// involved.
    /// </summary>
    public CharConversionException(JObject other) : base(other)
    {
    }

    public static JClass JClass
    {
      get { return clazz; }
    }
  }
}
