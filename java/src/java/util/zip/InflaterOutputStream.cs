/*
 * Proxy for Java java.util.zip.InflaterOutputStream, which takes compressed bytes written to it,
 * decompresses them with an Inflater and writes the result to the wrapped output stream. The three
 * public constructors map to Java constructors that take an explicit Inflater and buffer size, the
 * default Inflater, or an explicit Inflater only. write, flush, close and finish all forward to
 * the Java object.
 */
using Caffeine.Jni;

namespace java.util.zip
{
  public class InflaterOutputStream : java.io.FilterOutputStream
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JConstructor ctor2;
    private static readonly JMethod finish_mid0;
    private static readonly JMethod write_mid1;
    private static readonly JMethod write_mid2;
    private static readonly JMethod close_mid3;
    private static readonly JMethod flush_mid4;
    static InflaterOutputStream()
    {
      clazz = JClass.ForName("java/util/zip/InflaterOutputStream");
      ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/zip/Inflater;I)V");
      ctor1 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
      ctor2 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/zip/Inflater;)V");
      finish_mid0 = clazz.GetMethod("finish", "()V");
      write_mid1 = clazz.GetMethod("write", "(I)V");
      write_mid2 = clazz.GetMethod("write", "([BII)V");
      close_mid3 = clazz.GetMethod("close", "()V");
      flush_mid4 = clazz.GetMethod("flush", "()V");
    }
    /// <summary>
    /// arg2 is the Java buffer size; Java rejects a size of zero or less with
    /// IllegalArgumentException.
    /// </summary>
    public InflaterOutputStream(java.io.OutputStream arg0, Inflater arg1, int arg2)
      : base(ctor0, new object[] { (System.Object)arg0, (System.Object)arg1, (System.Object)arg2 })
    {
    }
    public InflaterOutputStream(java.io.OutputStream arg0)
      : base(ctor1, new object[] { (System.Object)arg0 })
    {
    }
    public InflaterOutputStream(java.io.OutputStream arg0, Inflater arg1)
      : base(ctor2, new object[] { (System.Object)arg0, (System.Object)arg1 })
    {
    }
    protected InflaterOutputStream(JConstructor ctr, params object [] args) : base(ctr, args) { }
    public InflaterOutputStream(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
    /// <summary>
    /// finish writes out any remaining decompressed data without closing the underlying stream,
    /// unlike close.
    /// </summary>
    public virtual void finish()
    {
      finish_mid0.CallVoid(this);
    }
    public override void write(int arg0)
    {
      // Java treats arg0 as one compressed byte and uses only its low eight bits.
      write_mid1.CallVoid(this, arg0);
    }
    public override void write(byte[] arg0, int arg1, int arg2)
    {
      write_mid2.CallVoid(this, arg0, arg1, arg2);
    }
    public override void close()
    {
      close_mid3.CallVoid(this);
    }
    public override void flush()
    {
      flush_mid4.CallVoid(this);
    }
  }
}
