/*
 * Wraps the Java InputStreamReader so C# code can read chars decoded from a byte stream. The
 * static constructor resolves four constructors and five methods by exact JNI descriptor. Each C#
 * member then invokes its cached handle on this object, passing arguments as an object array.
 * Object results come back as fresh C# wrappers around the returned reference.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;
#region Imports
using jmethodID = System.IntPtr;
using Charset = java.nio.charset.Charset;
using IOError = java.io.IOError;
using InputStream = java.io.InputStream;
using InputStreamReader = java.io.InputStreamReader;
using Reader = java.io.Reader;
using String = java.lang.String;
#endregion
namespace java.io
{
  public class InputStreamReader : Reader
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JConstructor ctor2;
    private static readonly JConstructor ctor3;
    private static readonly JMethod getEncoding_mid0;
    private static readonly JMethod close_mid1;
    private static readonly JMethod read_mid2;
    private static readonly JMethod read_mid3;
    private static readonly JMethod ready_mid4;

    /// <summary>
    /// Each descriptor string must match the Java signature exactly. If a C# parameter list changes
    /// without its descriptor changing too, the call would use the wrong or a missing Java
    /// overload.
    /// </summary>
    static InputStreamReader()
    {
      clazz = JClass.ForName("java/io/InputStreamReader");
      ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/nio/charset/CharsetDecoder;)V");
      ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/nio/charset/Charset;)V");
      ctor2 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/lang/String;)V");
      ctor3 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
      getEncoding_mid0 = clazz.GetMethod("getEncoding", "()Ljava/lang/String;");
      close_mid1 = clazz.GetMethod("close", "()V");
      read_mid2 = clazz.GetMethod("read", "()I");
      // The two read overloads share a name and differ only by descriptor: "()I" reads a single
      // char, and "([CII)I" takes a char array, an offset and a length.
      read_mid3 = clazz.GetMethod("read", "([CII)I");
      ready_mid4 = clazz.GetMethod("ready", "()Z");
    }

    public InputStreamReader(InputStream arg0, java.nio.charset.CharsetDecoder arg1) : base(ctor0, arg0, arg1)
    {
    }

    public InputStreamReader(InputStream arg0, java.nio.charset.Charset arg1) : base(ctor1, arg0, arg1)
    {
    }

    public InputStreamReader(InputStream arg0, global::java.lang.String arg1) : base(ctor2, arg0, arg1)
    {
    }

    public InputStreamReader(InputStream arg0) : base(ctor3, arg0)
    {
    }

    protected InputStreamReader(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    public InputStreamReader(JObject other) : base(other)
    {
    }

    public static JClass JClass
    {
      get { return clazz; }
    }

    public virtual global::java.lang.String getEncoding()
    {
      // The returned reference is wrapped in a new C# String, so each call yields a distinct
      // wrapper object.
      return new global::java.lang.String(getEncoding_mid0.CallObject((JObject)this, new object[0]));
    }

    public override void close()
    {
      close_mid1.CallVoid((JObject)this, new object[0]);
    }

    public override int read()
    {
      return read_mid2.CallInt((JObject)this, new object[0]);
    }

    public override int read(char[] arg0, int arg1, int arg2)
    {
      // The arguments must go in descriptor order (array, then offset, then count) because they
      // are matched to Java parameters by position.
      return read_mid3.CallInt((JObject)this, new object[] { arg0, arg1, arg2 });
    }

    public override bool ready()
    {
      return ready_mid4.CallBoolean((JObject)this, new object[0]);
    }
  }
}
