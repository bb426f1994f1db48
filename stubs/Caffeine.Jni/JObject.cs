// Stand-in: object, class, method and configuration types of the Caffeine.Jni bridge, with only the
// members the proxies in java, com.dormeto and RUA_Interface call.
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Diagnostics;
using System.Runtime.InteropServices;

namespace Caffeine.Jni {
  /// <summary>A global reference to a Java object; the base of every proxy.</summary>
  public class JObject : IDisposable {
    IntPtr handle;

    /// <summary>Wraps a JNI reference (local or global) by taking a global reference of its own.</summary>
    public JObject(IntPtr jobject) {
      handle = jobject == IntPtr.Zero ? IntPtr.Zero : Native.NewGlobalRef(jobject);
    }

    /// <summary>Creates a Java object through the given constructor.</summary>
    public JObject(JConstructor ctor, params object[] args) {
      handle = ctor.NewObject(args);
    }

    /// <summary>Shares the Java object of another wrapper (NullReferenceException when other is null).</summary>
    public JObject(JObject other) : this(other.Handle) {
    }

    internal IntPtr Handle => handle;

    /// <summary>The wrapper itself, for proxies that call their methods on it.</summary>
    protected JObject thisJO => this;

    public void Dispose() {
      var h = handle;
      handle = IntPtr.Zero;
      if (h != IntPtr.Zero) Native.deadRefs.Enqueue(h);
      GC.SuppressFinalize(this);
    }

    public static void Dispose(IDisposable o) {
      if (o != null) o.Dispose();
    }

    /// <summary>The finalizer thread is not attached to the VM: its references are released on the next call.</summary>
    ~JObject() {
      if (handle != IntPtr.Zero) Native.deadRefs.Enqueue(handle);
    }
  }

  /// <summary>A Java class, looked up by its internal name ("java/lang/String", "pkg/Outer$Inner", "[Ljava/lang/String;").</summary>
  public sealed class JClass : JObject {
    static readonly ConcurrentDictionary<string, Type> proxies = new ConcurrentDictionary<string, Type>();
    internal readonly string Name;

    JClass(IntPtr local, string name) : base(local) {
      Name = name;
    }

    public static JClass ForName(string internalName) {
      // The proxy whose type initializer asks for a class is the managed type for that class's objects.
      var caller = new StackFrame(1, false).GetMethod();
      if (caller != null && caller.Name == ".cctor") Remember(internalName, caller.DeclaringType);
      var local = Native.Fn<FnPtrS>(6)(Native.Env, internalName);
      if (local == IntPtr.Zero) Native.ThrowPending();
      var cls = new JClass(local, internalName);
      Native.DeleteLocalRef(local);
      return cls;
    }

    static void Remember(string name, Type type) {
      if (type.IsAbstract || type.IsInterface || type.GetConstructor(new[] { typeof(JObject) }) == null) return;
      // Only a proxy named after the class (Outer$Inner as Outer_Inner or a nested Inner), not one that merely uses it.
      var simple = name.Substring(name.LastIndexOf('/') + 1);
      var typeName = type.Name.EndsWith("JNIImpl") ? type.Name.Substring(0, type.Name.Length - 7) : type.Name;
      if (typeName == simple.Replace('$', '_') || typeName == simple.Substring(simple.LastIndexOf('$') + 1)) proxies.TryAdd(name, type);
    }

    /// <summary>The proxy type for objects of a Java class (by internal name), or JObject when none is known.</summary>
    internal static Type ProxyFor(string name) {
      Type type;
      if (proxies.TryGetValue(name, out type)) return type;
      var dotted = name.Replace('/', '.');
      foreach (var asm in AppDomain.CurrentDomain.GetAssemblies())
        foreach (var candidate in new[] { dotted + "JNIImpl", dotted, dotted.Replace('$', '_') + "JNIImpl", dotted.Replace('$', '_') }) {
          var t = asm.GetType(candidate, false);
          if (t != null && typeof(JObject).IsAssignableFrom(t)) {
            try { System.Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(t.TypeHandle); } catch (TypeInitializationException) { }
            if (proxies.TryGetValue(name, out type)) return type;
          }
        }
      return name == "java/lang/Object" ? typeof(JObject) : ProxyFor("java/lang/Object");
    }

    public JMethod GetMethod(string name, string descriptor) => new JMethod(this, name, descriptor, false);

    public JMethod GetStaticMethod(string name, string descriptor) => new JMethod(this, name, descriptor, true);

    public JConstructor GetConstructor(string descriptor) => new JConstructor(new JMethod(this, "<init>", descriptor, false));

    static readonly List<IntPtr> keptNames = new List<IntPtr>();
    static readonly List<Delegate> keptDelegates = new List<Delegate>();

    public void RegisterNatives(params DelegateInfo[] natives) {
      int size = 3 * IntPtr.Size; // JNINativeMethod { char* name; char* signature; void* fnPtr; }
      var block = Marshal.AllocHGlobal(size * natives.Length);
      try {
        for (int i = 0; i < natives.Length; i++) {
          var name = Marshal.StringToHGlobalAnsi(natives[i].Name);
          var sig = Marshal.StringToHGlobalAnsi(natives[i].Descriptor);
          lock (keptNames) { keptNames.Add(name); keptNames.Add(sig); keptDelegates.Add(natives[i].Function); }
          Marshal.WriteIntPtr(block, i * size, name);
          Marshal.WriteIntPtr(block, i * size + IntPtr.Size, sig);
          Marshal.WriteIntPtr(block, i * size + 2 * IntPtr.Size, Marshal.GetFunctionPointerForDelegate(natives[i].Function));
        }
        if (Native.Fn<FnRegisterNatives>(215)(Native.Env, Handle, block, natives.Length) != 0) Native.ThrowPending();
      } finally {
        Marshal.FreeHGlobal(block);
      }
    }

    public sealed class DelegateInfo {
      internal readonly string Name, Descriptor;
      internal readonly Delegate Function;

      public DelegateInfo(string name, Delegate fn, string descriptor) {
        Name = name;
        Function = fn;
        Descriptor = descriptor;
      }
    }
  }

  public sealed class JConstructor {
    readonly JMethod method;

    internal JConstructor(JMethod method) {
      this.method = method;
    }

    /// <summary>Runs the constructor and returns a global reference to the new object.</summary>
    internal IntPtr NewObject(object[] args) {
      var env = Native.Env;
      var mid = method.Id;
      using (var values = method.Marshal(args)) {
        var local = Native.Fn<FnNewObjectA>(30)(env, method.Class.Handle, mid, values.Pointer);
        if (local == IntPtr.Zero) Native.ThrowPending();
        var global = Native.NewGlobalRef(local);
        Native.DeleteLocalRef(local);
        return global;
      }
    }
  }

  /// <summary>Thrown for a Java exception (JThrowable holds it) and for failures of the bridge itself.</summary>
  public class JNIException : Exception {
    public JNIException(string message, JObject throwable) : base(message) {
      JThrowable = throwable;
    }

    public JObject JThrowable { get; }
  }

  /// <summary>Class path, native library path, VM library and options for the VM, read when it starts.</summary>
  public sealed class JNIConfiguration {
    internal readonly string ClassPath, LibraryPath, JvmLibrary;
    internal readonly string[] JvmOptions;

    public JNIConfiguration(string classPath, string libraryPath, string jvmLibrary, string[] jvmOptions) {
      ClassPath = classPath;
      LibraryPath = libraryPath;
      JvmLibrary = jvmLibrary;
      JvmOptions = jvmOptions;
    }
  }

  public static class JavaVM {
    /// <summary>Settings for the VM; they take effect when the first class is looked up.</summary>
    public static void setJNIConfigOptions(JNIConfiguration c) {
      Native.Configuration = c;
    }

    public static void AttachCurrentThreadAsBackground() {
      var env = Native.Env;
    }

    public static void Detach() {
      Native.Detach();
    }
  }

  [AttributeUsage(AttributeTargets.All)]
  public sealed class NameMapAttribute : Attribute {
    public NameMapAttribute(string javaName) {
    }
  }

  [AttributeUsage(AttributeTargets.All)]
  public sealed class JavaTypeInfoAttribute : Attribute {
    public JavaTypeInfoAttribute(string desc) {
    }
  }
}
