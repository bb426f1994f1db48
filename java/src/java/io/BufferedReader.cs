/*
 * Binds the Java class java.io.BufferedReader to C#. The static constructor resolves the class,
 * both constructors and each method ID once by its JNI descriptor. Every instance method then
 * forwards its arguments to the matching ID, with the instance as receiver. An instance either
 * creates a new Java object through one of the resolved constructors or wraps a Java object that
 * already exists. The Reader members are overridden here, so calls made through a Reader reference
 * use the IDs resolved on BufferedReader.
 */
namespace java.io {
public class BufferedReader : java.io.Reader {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JConstructor ctor1;
    private static readonly Caffeine.Jni.JMethod readLine_mid0;
    private static readonly Caffeine.Jni.JMethod close_mid0;
    private static readonly Caffeine.Jni.JMethod mark_mid0;
    private static readonly Caffeine.Jni.JMethod reset_mid0;
    private static readonly Caffeine.Jni.JMethod read_mid0;
    private static readonly Caffeine.Jni.JMethod read_mid1;
    private static readonly Caffeine.Jni.JMethod skip_mid0;
    private static readonly Caffeine.Jni.JMethod markSupported_mid0;
    private static readonly Caffeine.Jni.JMethod ready_mid0;
    /// <summary>
    /// Descriptors follow JNI form. "(Ljava/io/Reader;I)V" takes a Reader and an int and returns
    /// void. "([CII)I" takes a char array and two ints and returns an int.
    /// </summary>
    static BufferedReader() {
        clazz = Caffeine.Jni.JClass.ForName("java/io/BufferedReader");
        ctor0 = clazz.GetConstructor("(Ljava/io/Reader;I)V");
        ctor1 = clazz.GetConstructor("(Ljava/io/Reader;)V");
        readLine_mid0 = clazz.GetMethod("readLine", "()Ljava/lang/String;");
        close_mid0 = clazz.GetMethod("close", "()V");
        mark_mid0 = clazz.GetMethod("mark", "(I)V");
        reset_mid0 = clazz.GetMethod("reset", "()V");
        read_mid0 = clazz.GetMethod("read", "([CII)I");
        read_mid1 = clazz.GetMethod("read", "()I");
        skip_mid0 = clazz.GetMethod("skip", "(J)J");
        markSupported_mid0 = clazz.GetMethod("markSupported", "()Z");
        ready_mid0 = clazz.GetMethod("ready", "()Z");
    }
    /// <summary>
    /// The arguments go into the array in the descriptor order of ctor0, Reader then int. Swapping
    /// them would no longer match the descriptor.
    /// </summary>
    public BufferedReader(Reader arg0, int arg1)
            : base(ctor0, new object[]{arg0, arg1}) {
    }
    public BufferedReader(Reader arg0)
            : base(ctor1, new object[]{arg0}) {
    }
    protected BufferedReader(Caffeine.Jni.JConstructor ctr,
                             params object[] args)
            : base(ctr, args) {
    }
    /// <summary>
    /// Wraps a Java object created elsewhere instead of constructing a new one.
    /// </summary>
    public BufferedReader(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    /// <summary>
    /// Java's readLine returns null at end of stream, and callers then get a C# null.
    /// </summary>
    public virtual java.lang.String readLine() {
        var __obj = readLine_mid0.CallObject(this);
        if (__obj == null) {
            return null;
        }
        // A non-null result is wrapped in a fresh String wrapper on each call.
        var __return = new java.lang.String(__obj);
        return __return;
    }
    public override void close() {
        close_mid0.CallVoid(this);
    }
    public override void mark(int arg0) {
        mark_mid0.CallVoid(this, arg0);
    }
    public override void reset() {
        reset_mid0.CallVoid(this);
    }
    public override int read(char[] arg0, int arg1, int arg2) {
        var __return = read_mid0.CallInt(this, arg0, arg1, arg2);
        return __return;
    }
    /// <summary>
    /// The no-argument read uses read_mid1, the "()I" ID, because read_mid0 here is the array form.
    /// The suffix numbering differs from Reader's.
    /// </summary>
    public override int read() {
        var __return = read_mid1.CallInt(this);
        return __return;
    }
    public override long skip(long arg0) {
        var __return = skip_mid0.CallLong(this, arg0);
        return __return;
    }
    public override bool markSupported() {
        var __return = markSupported_mid0.CallBoolean(this);
        return __return;
    }
    public override bool ready() {
        var __return = ready_mid0.CallBoolean(this);
        return __return;
    }
}
} // namespace java.io
