/*
 * Binds java.lang.ArrayIndexOutOfBoundsException. The static constructor resolves the class and
 * its three Java constructors, which take no argument, an int or a String. Each public C#
 * constructor creates a new Java exception through one of them, and the JObject constructor wraps
 * an existing one.
 */
namespace java.lang {
public class ArrayIndexOutOfBoundsException : java.lang.IndexOutOfBoundsException {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JConstructor ctor1;
    private static readonly Caffeine.Jni.JConstructor ctor2;
    static ArrayIndexOutOfBoundsException() {
        clazz = Caffeine.Jni.JClass
                .ForName("java/lang/ArrayIndexOutOfBoundsException");
        ctor0 = clazz.GetConstructor("()V");
        ctor1 = clazz.GetConstructor("(I)V");
        ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }
    /// <summary>
    /// The empty array matches the "()V" descriptor of ctor0.
    /// </summary>
    public ArrayIndexOutOfBoundsException()
            : base(ctor0, new object[0]) {
    }
    /// <summary>
    /// The boxed int matches the "(I)V" descriptor of ctor1.
    /// </summary>
    public ArrayIndexOutOfBoundsException(int arg0)
            : base(ctor1, new object[]{arg0}) {
    }
    public ArrayIndexOutOfBoundsException(java.lang.String arg0)
            : base(ctor2, new object[]{arg0}) {
    }
    protected ArrayIndexOutOfBoundsException(Caffeine.Jni.JConstructor ctr,
            params object[] args)
            : base(ctr, args) {
    }
    public ArrayIndexOutOfBoundsException(
        Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
}
} // namespace java.lang
