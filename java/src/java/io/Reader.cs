/*
 * Binds the abstract Java class java.io.Reader. The static constructor resolves the class and its
 * method IDs once, and the virtual members forward to them with the instance as receiver. close
 * and the three-argument read stay abstract, so each concrete subclass such as BufferedReader must
 * supply them. Subclasses may also override the other members to route calls through IDs resolved
 * on their own class.
 */
namespace java.io {
public abstract class Reader : java.lang.Object, java.lang.Readable,
        Closeable, java.lang.AutoCloseable {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod close_mid0;
    private static readonly Caffeine.Jni.JMethod mark_mid0;
    private static readonly Caffeine.Jni.JMethod reset_mid0;
    private static readonly Caffeine.Jni.JMethod read_mid0;
    private static readonly Caffeine.Jni.JMethod read_mid1;
    private static readonly Caffeine.Jni.JMethod read_mid2;
    private static readonly Caffeine.Jni.JMethod read_mid3;
    private static readonly Caffeine.Jni.JMethod skip_mid0;
    private static readonly Caffeine.Jni.JMethod markSupported_mid0;
    private static readonly Caffeine.Jni.JMethod ready_mid0;
    static Reader() {
        clazz = Caffeine.Jni.JClass.ForName("java/io/Reader");
        close_mid0 = clazz.GetMethod("close", "()V");
        mark_mid0 = clazz.GetMethod("mark", "(I)V");
        reset_mid0 = clazz.GetMethod("reset", "()V");
        // The four read overloads differ only by descriptor: no arguments, a CharBuffer, a char
        // array with two ints, and a char array alone.
        read_mid0 = clazz.GetMethod("read", "()I");
        read_mid1 = clazz.GetMethod("read", "(Ljava/nio/CharBuffer;)I");
        read_mid2 = clazz.GetMethod("read", "([CII)I");
        read_mid3 = clazz.GetMethod("read", "([C)I");
        skip_mid0 = clazz.GetMethod("skip", "(J)J");
        markSupported_mid0 = clazz.GetMethod("markSupported", "()Z");
        ready_mid0 = clazz.GetMethod("ready", "()Z");
    }
    /// <summary>
    /// Only subclasses create a new Java object this way, passing a constructor ID they resolved
    /// and its arguments.
    /// </summary>
    protected Reader(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args) {
    }
    /// <summary>
    /// Wraps an existing Java object. Because the class is abstract, this is reached only through
    /// subclass constructors.
    /// </summary>
    public Reader(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    public abstract void close();
    public virtual void mark(int arg0) {
        mark_mid0.CallVoid(this, arg0);
    }
    public virtual void reset() {
        reset_mid0.CallVoid(this);
    }
    public virtual int read() {
        var __return = read_mid0.CallInt(this);
        return __return;
    }
    public virtual int read(java.nio.CharBuffer arg0) {
        var __return = read_mid1.CallInt(this, arg0);
        return __return;
    }
    public abstract int read(char[] arg0, int arg1, int arg2);
    /// <summary>
    /// The char-array-only overload calls the "([C)I" ID directly instead of going through the
    /// abstract three-argument read.
    /// </summary>
    public virtual int read(char[] arg0) {
        var __return = read_mid3.CallInt(this, arg0);
        return __return;
    }
    public virtual long skip(long arg0) {
        var __return = skip_mid0.CallLong(this, arg0);
        return __return;
    }
    public virtual bool markSupported() {
        var __return = markSupported_mid0.CallBoolean(this);
        return __return;
    }
    public virtual bool ready() {
        var __return = ready_mid0.CallBoolean(this);
        return __return;
    }
}
} // namespace java.io
