/*
 * Binds java.lang.InterruptedException. The static constructor resolves the class and its
 * no-argument and String constructors, and each public constructor creates a new Java exception
 * through one of them. The JObject constructor instead wraps an exception that already exists.
 */
namespace java.lang {
public class InterruptedException : java.lang.Exception {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JConstructor ctor1;
    static InterruptedException() {
        clazz = Caffeine.Jni.JClass.ForName("java/lang/InterruptedException");
        ctor0 = clazz.GetConstructor("()V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }
    public InterruptedException() : base(ctor0, new object[0]) {
    }
    public InterruptedException(java.lang.String arg0)
            : base(ctor1, new object[]{arg0}) {
    }
    /// <summary>
    /// Lets subclasses create the Java object through a constructor ID they resolved themselves.
    /// </summary>
    protected InterruptedException(Caffeine.Jni.JConstructor ctr,
                                   params object[] args)
            : base(ctr, args) {
    }
    public InterruptedException(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
}
} // namespace java.lang
