/*
 * Binds java.lang.management.LockInfo. The static constructor resolves the class, its (String,
 * int) constructor and three getters, and each getter forwards to Java with the instance as
 * receiver. String results are wrapped in a new String wrapper on each call. toString overrides
 * the base member, so a call through an Object reference still reaches the ID resolved on
 * LockInfo.
 */
namespace java.lang.management {
public class LockInfo : java.lang.Object {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JMethod getClassName_mid0;
    private static readonly Caffeine.Jni.JMethod getIdentityHashCode_mid0;
    private static readonly Caffeine.Jni.JMethod toString_mid0;
    static LockInfo() {
        clazz = Caffeine.Jni.JClass.ForName("java/lang/management/LockInfo");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;I)V");
        getClassName_mid0 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
        getIdentityHashCode_mid0 = clazz.GetMethod("getIdentityHashCode", "()I");
        toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    }
    /// <summary>
    /// arg0 and arg1 go to Java in descriptor order, String then int.
    /// </summary>
    public LockInfo(java.lang.String arg0, int arg1)
            : base(ctor0, new object[]{arg0, arg1}) {
    }
    protected LockInfo(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args) {
    }
    public LockInfo(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    public virtual java.lang.String getClassName() {
        var __return = new java.lang.String(getClassName_mid0.CallObject(this));
        return __return;
    }
    /// <summary>
    /// The "()I" ID returns the Java int as a C# int without conversion.
    /// </summary>
    public virtual int getIdentityHashCode() {
        var __return = getIdentityHashCode_mid0
                       .CallInt(this);
        return __return;
    }
    public override java.lang.String toString() {
        var __return = new java.lang.String(toString_mid0.CallObject(this));
        return __return;
    }
}
} // namespace java.lang.management
