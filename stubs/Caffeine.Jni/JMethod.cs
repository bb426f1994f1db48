// Stand-in: method calls of the Caffeine.Jni bridge. Methods are bound on first call, so a proxy
// whose class lost members in newer JDKs still loads; arguments are converted by the descriptor.
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices;

namespace Caffeine.Jni {
  public sealed class JMethod {
    internal readonly JClass Class;
    readonly string name, descriptor;
    readonly bool isStatic;
    readonly string[] parameters;
    IntPtr id;

    internal JMethod(JClass cls, string name, string descriptor, bool isStatic) {
      Class = cls;
      this.name = name;
      this.descriptor = descriptor;
      this.isStatic = isStatic;
      parameters = ParseParameters(descriptor);
    }

    /// <summary>The method ID, looked up on first use (JNIException when the class has no such method).</summary>
    internal IntPtr Id {
      get {
        if (id == IntPtr.Zero) {
          var mid = Native.Fn<FnPPSS>(isStatic ? 113 : 33)(Native.Env, Class.Handle, name, descriptor);
          if (mid == IntPtr.Zero) Native.ThrowPending();
          id = mid;
        }
        return id;
      }
    }

    static string[] ParseParameters(string descriptor) {
      var list = new List<string>();
      int i = 1;
      while (i < descriptor.Length && descriptor[i] != ')') {
        int start = i;
        while (descriptor[i] == '[') i++;
        if (descriptor[i] == 'L') i = descriptor.IndexOf(';', i);
        i++;
        list.Add(descriptor.Substring(start, i - start));
      }
      return list.ToArray();
    }

    public void CallVoid(JObject obj, params object[] args) => Call<CallVoidA, object>(obj, args, 63, 143, (f, e, o, m, a) => { f(e, o, m, a); return null; });
    public JObject CallObject(JObject obj, params object[] args) => Native.Adopt(Call<CallObjectA, IntPtr>(obj, args, 36, 116, (f, e, o, m, a) => f(e, o, m, a)));
    public bool CallBoolean(JObject obj, params object[] args) => Call<CallBooleanA, byte>(obj, args, 39, 119, (f, e, o, m, a) => f(e, o, m, a)) != 0;
    public sbyte CallByte(JObject obj, params object[] args) => Call<CallByteA, sbyte>(obj, args, 42, 122, (f, e, o, m, a) => f(e, o, m, a));
    public char CallChar(JObject obj, params object[] args) => (char)Call<CallCharA, ushort>(obj, args, 45, 125, (f, e, o, m, a) => f(e, o, m, a));
    public short CallShort(JObject obj, params object[] args) => Call<CallShortA, short>(obj, args, 48, 128, (f, e, o, m, a) => f(e, o, m, a));
    public int CallInt(JObject obj, params object[] args) => Call<CallIntA, int>(obj, args, 51, 131, (f, e, o, m, a) => f(e, o, m, a));
    public long CallLong(JObject obj, params object[] args) => Call<CallLongA, long>(obj, args, 54, 134, (f, e, o, m, a) => f(e, o, m, a));
    public float CallFloat(JObject obj, params object[] args) => Call<CallFloatA, float>(obj, args, 57, 137, (f, e, o, m, a) => f(e, o, m, a));
    public double CallDouble(JObject obj, params object[] args) => Call<CallDoubleA, double>(obj, args, 60, 140, (f, e, o, m, a) => f(e, o, m, a));

    R Call<F, R>(JObject obj, object[] args, int slot, int staticSlot, Func<F, IntPtr, IntPtr, IntPtr, IntPtr, R> invoke) where F : class {
      var env = Native.Env;
      var mid = Id;
      // A static method is called on its class; an instance method needs a receiver (a null one throws here).
      var target = isStatic ? Class.Handle : obj.Handle;
      using (var values = Marshal(args)) {
        var result = invoke(Native.Fn<F>(isStatic ? staticSlot : slot), env, target, mid, values.Pointer);
        Native.ThrowPending();
        return result;
      }
    }

    /// <summary>The arguments as a jvalue array, converted by this method's parameter types.</summary>
    internal Arguments Marshal(object[] args) {
      args = args ?? new object[0];
      // A typed array (e.g. String[]) passed as the params array is the one array argument itself.
      if (args.GetType() != typeof(object[]) && parameters.Length == 1 && parameters[0][0] == '[') args = new object[] { args };
      // A Java array passed as (object[])array arrives spread over several arguments: pack the tail again.
      if (args.Length != parameters.Length && parameters.Length > 0 && parameters[parameters.Length - 1][0] == '[') {
        int fixedCount = parameters.Length - 1;
        if (args.Length >= fixedCount) {
          var tail = new object[args.Length - fixedCount];
          Array.Copy(args, fixedCount, tail, 0, tail.Length);
          var packed = new object[parameters.Length];
          Array.Copy(args, packed, fixedCount);
          packed[fixedCount] = tail;
          args = packed;
        }
      }
      if (args.Length != parameters.Length)
        throw new JNIException(name + descriptor + " takes " + parameters.Length + " arguments, not " + args.Length, null);
      var values = new Arguments(args.Length);
      for (int i = 0; i < args.Length; i++) values.Set(i, parameters[i], args[i]);
      return values;
    }

    internal sealed class Arguments : IDisposable {
      internal readonly IntPtr Pointer;
      readonly List<IntPtr> locals = new List<IntPtr>();
      readonly List<JObject> owned = new List<JObject>();

      internal Arguments(int count) {
        Pointer = count == 0 ? IntPtr.Zero : System.Runtime.InteropServices.Marshal.AllocHGlobal(8 * count);
      }

      internal void Set(int index, string type, object value) {
        long bits;
        switch (type[0]) {
          case 'Z': bits = Convert.ToBoolean(value) ? 1 : 0; break;
          case 'B': bits = value is byte b ? (sbyte)b : Convert.ToSByte(value); break;
          case 'C': bits = value is char c ? c : Convert.ToChar(value); break;
          case 'S': bits = Convert.ToInt16(value); break;
          case 'I': bits = value is char ic ? ic : Convert.ToInt32(value); break;
          case 'J': bits = Convert.ToInt64(value); break;
          case 'F': bits = (uint)BitConverter.ToInt32(BitConverter.GetBytes(Convert.ToSingle(value)), 0); break;
          case 'D': bits = BitConverter.DoubleToInt64Bits(Convert.ToDouble(value)); break;
          default: bits = (long)ToReference(type, value); break;
        }
        System.Runtime.InteropServices.Marshal.WriteInt64(Pointer, 8 * index, bits);
      }

      IntPtr Keep(IntPtr local) {
        locals.Add(local);
        return local;
      }

      /// <summary>A Java reference for an argument: a proxy as it is; strings, arrays and boxed primitives converted.</summary>
      IntPtr ToReference(string type, object value) {
        switch (value) {
          case null: return IntPtr.Zero;
          case JObject o when type[0] == '[' && !(o is JArray) && Native.Fn<FnIsInstanceOf>(32)(Native.Env, o.Handle, JClass.ForName(type).Handle) == 0:
            return ToReference(type, new object[] { o }); // a one-element array spread into its element
          case JObject o: return o.Handle;
          case string s: return Keep(JString.Create(s));
          case bool[] a: return Keep(JArray.Create(a));
          case byte[] a: return Keep(JArray.Create(a));
          case sbyte[] a: return Keep(JArray.Create(a));
          case char[] a: return Keep(JArray.Create(a));
          case short[] a: return Keep(JArray.Create(a));
          case int[] a: return Keep(JArray.Create(a));
          case long[] a: return Keep(JArray.Create(a));
          case float[] a: return Keep(JArray.Create(a));
          case double[] a: return Keep(JArray.Create(a));
          case object[] a: {
            // Element class from the descriptor ("[Ljava/lang/String;" holds java/lang/String, "[[..." holds arrays).
            var element = type[0] == '[' ? type.Substring(1) : "Ljava/lang/Object;";
            var elementClass = element[0] == 'L' ? element.Substring(1, element.Length - 2) : element;
            // A proxy array keeps its own element class (String[] for an Object[] parameter stays String[]).
            var cls = a.GetType().GetElementType().GetProperty("JClass", BindingFlags.Public | BindingFlags.Static)?.GetValue(null) as JClass ?? JClass.ForName(elementClass);
            var array = Keep(Native.Fn<FnNewObjectArray>(172)(Native.Env, a.Length, cls.Handle, IntPtr.Zero));
            for (int i = 0; i < a.Length; i++)
              Native.Fn<FnSetObjectArrayElement>(174)(Native.Env, array, i, ToReference(element, a[i]));
            Native.ThrowPending();
            return array;
          }
          case bool v: return Box("java/lang/Boolean", "(Z)Ljava/lang/Boolean;", v);
          case int v: return Box("java/lang/Integer", "(I)Ljava/lang/Integer;", v);
          case long v: return Box("java/lang/Long", "(J)Ljava/lang/Long;", v);
          case double v: return Box("java/lang/Double", "(D)Ljava/lang/Double;", v);
          case float v: return Box("java/lang/Float", "(F)Ljava/lang/Float;", v);
          case short v: return Box("java/lang/Short", "(S)Ljava/lang/Short;", v);
          case char v: return Box("java/lang/Character", "(C)Ljava/lang/Character;", v);
          case byte v: return Box("java/lang/Byte", "(B)Ljava/lang/Byte;", v);
          case sbyte v: return Box("java/lang/Byte", "(B)Ljava/lang/Byte;", v);
          default: throw new JNIException("Cannot pass a " + value.GetType() + " to Java as " + type, null);
        }
      }

      IntPtr Box(string cls, string descriptor, object value) {
        var boxed = JClass.ForName(cls).GetStaticMethod("valueOf", descriptor).CallObject(null, value);
        owned.Add(boxed);
        return boxed.Handle;
      }

      public void Dispose() {
        foreach (var local in locals) Native.DeleteLocalRef(local);
        foreach (var o in owned) o.Dispose();
        if (Pointer != IntPtr.Zero) System.Runtime.InteropServices.Marshal.FreeHGlobal(Pointer);
      }
    }
  }
}
