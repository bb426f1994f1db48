// Stand-in: the Caffeine.Jni bridge is not served by any registry. This is a small real bridge
// from Mono to an installed OpenJDK: it loads libjvm.so, creates the Java VM through the
// invocation API and calls through the JNIEnv function table (slot numbers from jni.h).
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;

namespace Caffeine.Jni {
  internal delegate IntPtr FnPtrS(IntPtr env, string s);
  internal delegate IntPtr FnP(IntPtr env);
  internal delegate void FnV(IntPtr env);
  internal delegate IntPtr FnPP(IntPtr env, IntPtr a);
  internal delegate void FnVP(IntPtr env, IntPtr a);
  internal delegate int FnIP(IntPtr env, IntPtr a);
  internal delegate byte FnZ(IntPtr env);
  internal delegate byte FnIsInstanceOf(IntPtr env, IntPtr obj, IntPtr cls);
  internal delegate IntPtr FnPPSS(IntPtr env, IntPtr cls, string name, string sig);
  internal delegate IntPtr FnNewObjectA(IntPtr env, IntPtr cls, IntPtr mid, IntPtr args);
  internal delegate IntPtr CallObjectA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate byte CallBooleanA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate sbyte CallByteA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate ushort CallCharA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate short CallShortA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate int CallIntA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate long CallLongA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate float CallFloatA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate double CallDoubleA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate void CallVoidA(IntPtr env, IntPtr obj, IntPtr mid, IntPtr args);
  internal delegate IntPtr FnNewString(IntPtr env, [MarshalAs(UnmanagedType.LPWStr)] string chars, int len);
  internal delegate IntPtr FnNewObjectArray(IntPtr env, int len, IntPtr cls, IntPtr init);
  internal delegate IntPtr FnGetObjectArrayElement(IntPtr env, IntPtr array, int index);
  internal delegate void FnSetObjectArrayElement(IntPtr env, IntPtr array, int index, IntPtr value);
  internal delegate IntPtr FnNewArray(IntPtr env, int len);
  internal delegate void FnArrayRegion(IntPtr env, IntPtr array, int start, int len, IntPtr buf);
  internal delegate int FnRegisterNatives(IntPtr env, IntPtr cls, IntPtr methods, int count);
  internal delegate int FnCreateJavaVM(out IntPtr vm, out IntPtr env, ref JavaVMInitArgs args);
  internal delegate int FnVmEnv(IntPtr vm, out IntPtr env, IntPtr args);
  internal delegate int FnVmGetEnv(IntPtr vm, out IntPtr env, int version);
  internal delegate int FnVm(IntPtr vm);

  [StructLayout(LayoutKind.Sequential)]
  internal struct JavaVMInitArgs {
    public int version;
    public int nOptions;
    public IntPtr options;
    public byte ignoreUnrecognized;
  }

  /// <summary>
  /// The process-wide Java VM and the per-thread JNIEnv. The function pointers of the JNIEnv table are
  /// the same on every thread, so they are turned into delegates once and cached by slot.
  /// </summary>
  internal static class Native {
    const int JNI_VERSION_1_8 = 0x00010008;
    const int RTLD_NOW = 2, RTLD_GLOBAL = 0x100;

    [DllImport("libdl.so.2")] static extern IntPtr dlopen(string file, int mode);
    [DllImport("libdl.so.2")] static extern IntPtr dlsym(IntPtr handle, string name);
    [DllImport("libdl.so.2")] static extern IntPtr dlerror();

    static readonly object gate = new object();
    static IntPtr vm;
    [ThreadStatic] static IntPtr threadEnv;
    static readonly Delegate[] slots = new Delegate[240];
    static readonly Delegate[] vmSlots = new Delegate[8];
    internal static readonly ConcurrentQueue<IntPtr> deadRefs = new ConcurrentQueue<IntPtr>();
    internal static JNIConfiguration Configuration;

    internal static T Fn<T>(int slot) where T : class {
      var d = slots[slot];
      if (d == null) {
        var table = Marshal.ReadIntPtr(Env);
        slots[slot] = d = Marshal.GetDelegateForFunctionPointer(Marshal.ReadIntPtr(table, slot * IntPtr.Size), typeof(T));
      }
      return (T)(object)d;
    }

    static T VmFn<T>(int slot) where T : class {
      var d = vmSlots[slot];
      if (d == null) {
        var table = Marshal.ReadIntPtr(vm);
        vmSlots[slot] = d = Marshal.GetDelegateForFunctionPointer(Marshal.ReadIntPtr(table, slot * IntPtr.Size), typeof(T));
      }
      return (T)(object)d;
    }

    /// <summary>The calling thread's JNIEnv; starts the VM on first use and attaches new threads as daemons.</summary>
    internal static IntPtr Env {
      get {
        var env = threadEnv;
        if (env == IntPtr.Zero) {
          if (vm == IntPtr.Zero) Start();
          if (threadEnv != IntPtr.Zero) return threadEnv;
          if (VmFn<FnVmGetEnv>(6)(vm, out env, JNI_VERSION_1_8) != 0)
            Check(VmFn<FnVmEnv>(7)(vm, out env, IntPtr.Zero), "AttachCurrentThreadAsDaemon");
          threadEnv = env;
        }
        IntPtr dead;
        while (deadRefs.TryDequeue(out dead)) Fn<FnVP>(22)(env, dead);
        return env;
      }
    }

    internal static void Detach() {
      if (vm == IntPtr.Zero || threadEnv == IntPtr.Zero) return;
      threadEnv = IntPtr.Zero;
      VmFn<FnVm>(5)(vm);
    }

    static void Check(int rc, string what) {
      if (rc != 0) throw new JNIException(what + " failed with JNI code " + rc, null);
    }

    static void Start() {
      lock (gate) {
        if (vm != IntPtr.Zero) return;
        var config = Configuration ?? new JNIConfiguration(null, null, null, null);
        var lib = FindJvm(config.JvmLibrary);
        var handle = dlopen(lib, RTLD_NOW | RTLD_GLOBAL);
        if (handle == IntPtr.Zero) throw new JNIException("Cannot load " + lib + ": " + Marshal.PtrToStringAnsi(dlerror()), null);
        var create = (FnCreateJavaVM)Marshal.GetDelegateForFunctionPointer(dlsym(handle, "JNI_CreateJavaVM"), typeof(FnCreateJavaVM));

        var options = new List<string> { "-Djava.class.path=" + ExpandClassPath(config.ClassPath) };
        if (!string.IsNullOrEmpty(config.LibraryPath)) options.Add("-Djava.library.path=" + config.LibraryPath);
        if (config.JvmOptions != null) options.AddRange(config.JvmOptions.Where(o => !string.IsNullOrEmpty(o)));
        // JavaVMOption is { char* optionString; void* extraInfo; }
        var block = Marshal.AllocHGlobal(options.Count * 2 * IntPtr.Size);
        for (int i = 0; i < options.Count; i++) {
          Marshal.WriteIntPtr(block, 2 * i * IntPtr.Size, Marshal.StringToHGlobalAnsi(options[i]));
          Marshal.WriteIntPtr(block, (2 * i + 1) * IntPtr.Size, IntPtr.Zero);
        }
        var args = new JavaVMInitArgs { version = JNI_VERSION_1_8, nOptions = options.Count, options = block, ignoreUnrecognized = 1 };
        IntPtr newVm, env;
        Check(create(out newVm, out env, ref args), "JNI_CreateJavaVM");
        threadEnv = env;
        vm = newVm;
      }
    }

    /// <summary>The configured libjvm if it exists (a Windows jvm.dll path does not), else JAVA_HOME's, else Debian's.</summary>
    static string FindJvm(string configured) {
      if (!string.IsNullOrEmpty(configured) && File.Exists(configured)) return configured;
      var homes = new List<string> { Environment.GetEnvironmentVariable("JAVA_HOME"), "/usr/lib/jvm/default-java" };
      if (Directory.Exists("/usr/lib/jvm")) homes.AddRange(Directory.GetDirectories("/usr/lib/jvm").OrderBy(d => d, StringComparer.Ordinal));
      foreach (var home in homes.Where(h => !string.IsNullOrEmpty(h))) {
        var lib = Path.Combine(home, "lib", "server", "libjvm.so");
        if (File.Exists(lib)) return lib;
      }
      throw new JNIException("No libjvm.so found: set JAVA_HOME", null);
    }

    /// <summary>
    /// The VM does not expand class path wildcards (only the java launcher does): each "dir/*" entry becomes
    /// the jars in dir. Entries may be separated by ';' (as written for Windows) or the platform separator.
    /// </summary>
    internal static string ExpandClassPath(string classPath) {
      var entries = new List<string>();
      foreach (var entry in (classPath ?? ".").Split(new[] { ';', Path.PathSeparator }, StringSplitOptions.RemoveEmptyEntries)) {
        var e = entry.Replace('\\', '/');
        if (e == "*" || e.EndsWith("/*")) {
          var dir = e.Length == 1 ? "." : e.Substring(0, e.Length - 2);
          if (Directory.Exists(dir))
            entries.AddRange(Directory.GetFiles(dir).Where(f => f.EndsWith(".jar", StringComparison.OrdinalIgnoreCase)).OrderBy(f => f, StringComparer.Ordinal));
        } else {
          entries.Add(e);
        }
      }
      return string.Join(":", entries.Distinct());
    }

    // --- references and exceptions ---

    internal static IntPtr NewGlobalRef(IntPtr local) => Fn<FnPP>(21)(Env, local);
    internal static void DeleteLocalRef(IntPtr local) { if (local != IntPtr.Zero) Fn<FnVP>(23)(Env, local); }

    /// <summary>Turns a local result into a global reference owned by a new JObject (null for a Java null).</summary>
    internal static JObject Adopt(IntPtr local) {
      if (local == IntPtr.Zero) return null;
      var o = new JObject(local);
      DeleteLocalRef(local);
      return o;
    }

    /// <summary>Throws a pending Java exception as JNIException, clearing it in the VM.</summary>
    internal static void ThrowPending() {
      var env = Env;
      var thrown = Fn<FnP>(15)(env);
      if (thrown == IntPtr.Zero) return;
      Fn<FnV>(17)(env);
      var throwable = Adopt(thrown);
      string text;
      try {
        var cls = Fn<FnPtrS>(6)(env, "java/lang/Object");
        var mid = Fn<FnPPSS>(33)(env, cls, "toString", "()Ljava/lang/String;");
        DeleteLocalRef(cls);
        var s = Fn<CallObjectA>(36)(env, throwable.Handle, mid, IntPtr.Zero);
        text = JString.Read(s);
        DeleteLocalRef(s);
      } catch (Exception) {
        text = "Java exception";
      }
      throw new JNIException(text, throwable);
    }
  }
}
