namespace java.io
{
  /// <summary>
  /// Wraps a Java piped input stream; every member forwards to the Java object, so blocking,
  /// buffering and exceptions follow the Java side.
  /// </summary>
  public class PipedInputStream : InputStream
  {
    /// <summary>Returns the underlying Java class for the java.io.PipedInputStream type.</summary>
    public static new Caffeine.Jni.JClass JClass
    {
      get {
        return clazz;
      }
    }

    /// <summary>
    /// Class and member handles are resolved once per type by the static constructor and shared by
    /// all instances.
    /// </summary>
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JConstructor ctor1;
    private static readonly Caffeine.Jni.JConstructor ctor2;
    private static readonly Caffeine.Jni.JConstructor ctor3;
    private static readonly Caffeine.Jni.JMethod connect_mid0;
    private static readonly Caffeine.Jni.JMethod close_mid1;
    private static readonly Caffeine.Jni.JMethod available_mid2;
    private static readonly Caffeine.Jni.JMethod read_mid3;
    private static readonly Caffeine.Jni.JMethod read_mid4;
    /// <summary>
    /// The JNI signature strings must match the Java declarations exactly; a mismatch makes lookup
    /// fail here, during type initialization, rather than at the first call.
    /// </summary>
    static PipedInputStream()
    {
      clazz = Caffeine.Jni.JClass.ForName("java/io/PipedInputStream");
      // Signature "(I)V" takes a single int, so ctor0 backs the int-only constructor below, not
      // the parameterless one.
      ctor0 = clazz.GetConstructor("(I)V");
      ctor1 = clazz.GetConstructor("()V");
      ctor2 = clazz.GetConstructor("(Ljava/io/PipedOutputStream;I)V");
      ctor3 = clazz.GetConstructor("(Ljava/io/PipedOutputStream;)V");
      connect_mid0 = clazz.GetMethod("connect", "(Ljava/io/PipedOutputStream;)V");
      close_mid1 = clazz.GetMethod("close", "()V");
      available_mid2 = clazz.GetMethod("available", "()I");
      read_mid3 = clazz.GetMethod("read", "([BII)I");
      read_mid4 = clazz.GetMethod("read", "()I");
    }

    /// <summary>Constructs a new instance of the java.io.PipedInputStream type with the specified arguments.</summary>
    public PipedInputStream(int arg0) : base(ctor0, new object[] {arg0})
    {

    }

    /// <summary>Constructs a new instance of the java.io.PipedInputStream type with the specified arguments.</summary>
    public PipedInputStream() : base(ctor1, new object[] {})
    {

    }

    /// <summary>Constructs a new instance of the java.io.PipedInputStream type with the specified arguments.</summary>
    public PipedInputStream(PipedOutputStream arg0, int arg1) : base(ctor2, new object[] {arg0, arg1})
    {

    }

    /// <summary>Constructs a new instance of the java.io.PipedInputStream type with the specified arguments.</summary>
    public PipedInputStream(PipedOutputStream arg0) : base(ctor3, new object[] {arg0})
    {

    }

    /// <summary>Creates a wrapper instance for a java.io.PipedInputStream object.</summary>
    protected PipedInputStream(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
    {

    }

    /// <summary>Wraps a reference to the underlying java.io.PipedInputStream instance.</summary>
    public PipedInputStream(Caffeine.Jni.JObject other) : base(other)
    {

    }

    /// <summary>Calls the java.io.PipedInputStream.connect method on this instance.</summary>
    public virtual  void connect(PipedOutputStream arg0)
    {
      // Forwards the other stream as given; whether a null or already connected stream is rejected
      // is decided by the Java method.
      connect_mid0.CallVoid(this, arg0);
    }

    /// <summary>Calls the java.io.PipedInputStream.close method on this instance.</summary>
    public override  void close()
    {
      close_mid1.CallVoid(this, new object[] {});
    }

    /// <summary>Calls the java.io.PipedInputStream.available method on this instance.</summary>
    public override  int available()
    {
      var ret = available_mid2.CallInt(this, new object[] {});
      return ret;
    }

    /// <summary>Calls the java.io.PipedInputStream.read method on this instance.</summary>
    public override  int read(byte[] arg0, int arg1, int arg2)
    {
      // Signature "([BII)I" maps to buffer, offset, length; the int result is returned unchanged,
      // so a Java end-of-stream value reaches the caller as is.
      var ret = read_mid3.CallInt(this, new object[] {arg0, arg1, arg2});
      return ret;
    }

    /// <summary>Calls the java.io.PipedInputStream.read method on this instance.</summary>
    public override  int read()
    {
      // Returns the Java int unchanged; on the Java side a byte arrives as 0 to 255, so a negative
      // result is not a data byte.
      var ret = read_mid4.CallInt(this, new object[] {});
      return ret;
    }
  }
}
