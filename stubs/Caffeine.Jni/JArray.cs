// Stand-in: strings and arrays of the Caffeine.Jni bridge, copied between Java and .NET by region calls.
using System;
using System.Runtime.InteropServices;

namespace Caffeine.Jni {
  public sealed class JString : JObject {
    public JString(JObject s) : base(s) {
    }

    public JString(string s) : this(Native.Adopt(Create(s))) {
    }

    /// <summary>The Java string's characters as a .NET string.</summary>
    public string String => Read(Handle);

    internal static IntPtr Create(string s) {
      var local = Native.Fn<FnNewString>(163)(Native.Env, s, s.Length);
      if (local == IntPtr.Zero) Native.ThrowPending();
      return local;
    }

    internal static string Read(IntPtr jstring) {
      if (jstring == IntPtr.Zero) return null;
      var env = Native.Env;
      int length = Native.Fn<FnIP>(164)(env, jstring);
      var buffer = Marshal.AllocHGlobal(2 * length + 2);
      try {
        Native.Fn<FnArrayRegion>(220)(env, jstring, 0, length, buffer);
        return Marshal.PtrToStringUni(buffer, length);
      } finally {
        Marshal.FreeHGlobal(buffer);
      }
    }
  }

  /// <summary>A Java array; Elements copies it into a .NET array of the matching element type.</summary>
  public abstract class JArray : JObject {
    protected JArray(JObject array) : base(array) {
    }

    public int Length => Native.Fn<FnIP>(171)(Native.Env, Handle);

    public object Elements => GetElements();

    protected abstract object GetElements();

    // JNI primitive array slots: New<T>Array at 175 + k, Get<T>ArrayRegion at 199 + k, Set<T>ArrayRegion at 207 + k,
    // with k = 0 boolean, 1 byte, 2 char, 3 short, 4 int, 5 long, 6 float, 7 double.
    internal static int Kind(Type element) => Array.IndexOf(new[] { typeof(bool), typeof(byte), typeof(char), typeof(short), typeof(int), typeof(long), typeof(float), typeof(double) }, element);

    internal static IntPtr Create(Array values) {
      var element = values.GetType().GetElementType();
      if (element == typeof(sbyte)) element = typeof(byte);
      int kind = Kind(element);
      var env = Native.Env;
      var array = Native.Fn<FnNewArray>(175 + kind)(env, values.Length);
      if (array == IntPtr.Zero) Native.ThrowPending();
      if (values.Length > 0) {
        var copy = kind == 0 ? Array.ConvertAll((bool[])values, b => (byte)(b ? 1 : 0)) : values;
        var pin = GCHandle.Alloc(copy, GCHandleType.Pinned);
        try {
          Native.Fn<FnArrayRegion>(207 + kind)(env, array, 0, values.Length, pin.AddrOfPinnedObject());
        } finally {
          pin.Free();
        }
      }
      return array;
    }

    protected Array Read(Type element) {
      int kind = Kind(element);
      var values = Array.CreateInstance(kind == 0 ? typeof(byte) : element, Length);
      if (values.Length > 0) {
        var pin = GCHandle.Alloc(values, GCHandleType.Pinned);
        try {
          Native.Fn<FnArrayRegion>(199 + kind)(Native.Env, Handle, 0, values.Length, pin.AddrOfPinnedObject());
        } finally {
          pin.Free();
        }
      }
      return kind == 0 ? Array.ConvertAll((byte[])values, b => b != 0) : values;
    }
  }

  public sealed class JBooleanArray : JArray { public JBooleanArray(JObject a) : base(a) { } protected override object GetElements() => Read(typeof(bool)); }
  public sealed class JByteArray : JArray { public JByteArray(JObject a) : base(a) { } protected override object GetElements() => Read(typeof(byte)); }
  public sealed class JCharArray : JArray { public JCharArray(JObject a) : base(a) { } protected override object GetElements() => Read(typeof(char)); }
  public sealed class JShortArray : JArray { public JShortArray(JObject a) : base(a) { } protected override object GetElements() => Read(typeof(short)); }
  public sealed class JIntArray : JArray { public JIntArray(JObject a) : base(a) { } protected override object GetElements() => Read(typeof(int)); }
  public sealed class JLongArray : JArray { public JLongArray(JObject a) : base(a) { } protected override object GetElements() => Read(typeof(long)); }
  public sealed class JFloatArray : JArray { public JFloatArray(JObject a) : base(a) { } protected override object GetElements() => Read(typeof(float)); }
  public sealed class JDoubleArray : JArray { public JDoubleArray(JObject a) : base(a) { } protected override object GetElements() => Read(typeof(double)); }

  public sealed class JObjectArray : JArray {
    public JObjectArray(JObject javaArray) : base(javaArray) {
    }

    public JObjectArray(JObject[] elements, JClass elementClass) : base(Build(elements, elementClass)) {
    }

    static JObject Build(JObject[] elements, JClass elementClass) {
      var env = Native.Env;
      var array = Native.Fn<FnNewObjectArray>(172)(env, elements.Length, elementClass.Handle, IntPtr.Zero);
      if (array == IntPtr.Zero) Native.ThrowPending();
      for (int i = 0; i < elements.Length; i++)
        Native.Fn<FnSetObjectArrayElement>(174)(env, array, i, elements[i] == null ? IntPtr.Zero : elements[i].Handle);
      Native.ThrowPending();
      return Native.Adopt(array);
    }

    /// <summary>The elements wrapped in the proxy type of the array's component class, so callers can cast to e.g. String[].</summary>
    public new JObject[] Elements => (JObject[])GetElements();

    protected override object GetElements() {
      var env = Native.Env;
      int length = Length;
      var type = ElementType();
      var values = (JObject[])Array.CreateInstance(type, length);
      for (int i = 0; i < length; i++) {
        var local = Native.Fn<FnGetObjectArrayElement>(173)(env, Handle, i);
        Native.ThrowPending();
        if (local == IntPtr.Zero) continue;
        var element = Native.Adopt(local);
        values[i] = type == typeof(JObject) ? element : (JObject)Activator.CreateInstance(type, element);
      }
      return values;
    }

    static JMethod getClass, getName;

    /// <summary>The proxy type for the component class (from the array class name, e.g. "[Ljava.lang.String;").</summary>
    Type ElementType() {
      if (getClass == null) {
        getClass = JClass.ForName("java/lang/Object").GetMethod("getClass", "()Ljava/lang/Class;");
        getName = JClass.ForName("java/lang/Class").GetMethod("getName", "()Ljava/lang/String;");
      }
      using (var cls = getClass.CallObject(this))
      using (var name = getName.CallObject(cls)) {
        var text = JString.Read(name.Handle);
        if (text.StartsWith("[L")) return JClass.ProxyFor(text.Substring(2, text.Length - 3).Replace('.', '/'));
        return text.StartsWith("[[") ? typeof(JObjectArray) : typeof(JObject);
      }
    }
  }
}
