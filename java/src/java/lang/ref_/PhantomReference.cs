/*
 * Binds java.lang.ref.PhantomReference as a subclass of the Reference binding. The static
 * constructor resolves the class, its (Object, ReferenceQueue) constructor and its own get ID. get
 * overrides Reference.get, so calls through a Reference use this ID instead of the one resolved on
 * Reference.
 */
namespace java.lang.ref_ {
public class PhantomReference : java.lang.ref_.Reference {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JMethod get_mid0;
    static PhantomReference() {
        clazz = Caffeine.Jni.JClass.ForName("java/lang/ref/PhantomReference");
        ctor0 = clazz.GetConstructor("(Ljava/lang/Object;" +
                                     "Ljava/lang/ref/ReferenceQueue;)V");
        get_mid0 = clazz.GetMethod("get", "()Ljava/lang/Object;");
    }
    /// <summary>
    /// The referent and the queue go to Java in descriptor order.
    /// </summary>
    public PhantomReference(java.lang.Object arg0, ReferenceQueue arg1)
            : base(ctor0, new object[]{arg0, arg1}) {
    }
    protected PhantomReference(Caffeine.Jni.JConstructor ctr,
                               params object[] args)
            : base(ctr, args) {
    }
    public PhantomReference(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    /// <summary>
    /// Whatever the Java get returns is wrapped in a base Object wrapper.
    /// </summary>
    public override java.lang.Object get() {
        var __return = new Object(get_mid0
                                  .CallObject(this));
        return __return;
    }
}
} // namespace java.lang.ref_
