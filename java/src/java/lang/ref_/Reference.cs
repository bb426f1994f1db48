/*
 * Binds the abstract Java class java.lang.ref.Reference. The static constructor resolves the class
 * and four method IDs, and each virtual member forwards to Java with the instance as receiver. No
 * public constructor creates a Java object: subclasses pass their own constructor ID, and the
 * JObject constructor wraps an existing reference.
 */
namespace java.lang.ref_ {
public abstract class Reference : java.lang.Object {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod get_mid0;
    private static readonly Caffeine.Jni.JMethod clear_mid0;
    private static readonly Caffeine.Jni.JMethod enqueue_mid0;
    private static readonly Caffeine.Jni.JMethod isEnqueued_mid0;
    static Reference() {
        clazz = Caffeine.Jni.JClass.ForName("java/lang/ref/Reference");
        get_mid0 = clazz.GetMethod("get", "()Ljava/lang/Object;");
        clear_mid0 = clazz.GetMethod("clear", "()V");
        enqueue_mid0 = clazz.GetMethod("enqueue", "()Z");
        isEnqueued_mid0 = clazz.GetMethod("isEnqueued", "()Z");
    }
    protected Reference(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args) {
    }
    public Reference(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    /// <summary>
    /// The result is wrapped in a base Object wrapper, not in a wrapper of the referent's own C#
    /// type.
    /// </summary>
    public virtual java.lang.Object get() {
        var __return = new Object(get_mid0
                                  .CallObject(this));
        return __return;
    }
    public virtual void clear() {
        clear_mid0
        .CallVoid(this);
    }
    /// <summary>
    /// enqueue and isEnqueued both return the Java boolean, given by the "Z" in their descriptors,
    /// as a C# bool.
    /// </summary>
    public virtual bool enqueue() {
        var __return = enqueue_mid0
                       .CallBoolean(this);
        return __return;
    }
    public virtual bool isEnqueued() {
        var __return = isEnqueued_mid0
                       .CallBoolean(this);
        return __return;
    }
}
} // namespace java.lang.ref_
