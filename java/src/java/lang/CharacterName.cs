/*
 * Binds the Java class java.lang.CharacterName and exposes only its static get method. The C#
 * class has no access modifier, so it is internal to its assembly.
 */
namespace java.lang {
class CharacterName : java.lang.Object {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod get_mid0;
    static CharacterName() {
        clazz = Caffeine.Jni.JClass.ForName("java/lang/CharacterName");
        get_mid0 = clazz.GetStaticMethod("get", "(I)Ljava/lang/String;");
    }
    protected CharacterName(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args) {
    }
    public CharacterName(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    /// <summary>
    /// Passes a null receiver because the ID was resolved with GetStaticMethod. The returned
    /// reference is wrapped in a new String.
    /// </summary>
    public static java.lang.String get(int arg0) {
        var __return = new java.lang.String(get_mid0
                                            .CallObject((Caffeine.Jni.JObject)null, arg0));
        return __return;
    }
}
} // namespace java.lang
