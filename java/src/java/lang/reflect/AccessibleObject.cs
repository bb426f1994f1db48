/*
 * Binds java.lang.reflect.AccessibleObject together with the AnnotatedElement methods. The static
 * constructor resolves the class and seven method IDs, one of them static. Instance members pass
 * the object itself as receiver, while the static setAccessible passes a null receiver. Annotation
 * results are wrapped in AnnotationJNIImpl, either one at a time or by casting a Java array's
 * elements to an AnnotationJNIImpl array.
 */
namespace java.lang.reflect {
public class AccessibleObject : java.lang.Object,
        java.lang.reflect.AnnotatedElement {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod getAnnotation_mid0;
    private static readonly Caffeine.Jni.JMethod getAnnotations_mid0;
    private static readonly Caffeine.Jni.JMethod getDeclaredAnnotations_mid0;
    private static readonly Caffeine.Jni.JMethod isAnnotationPresent_mid0;
    private static readonly Caffeine.Jni.JMethod isAccessible_mid0;
    private static readonly Caffeine.Jni.JMethod setAccessible_mid0;
    private static readonly Caffeine.Jni.JMethod setAccessible_mid1;
    static AccessibleObject() {
        clazz = Caffeine.Jni.JClass
                .ForName("java/lang/reflect/AccessibleObject");
        getAnnotation_mid0 = clazz
                             .GetMethod("getAnnotation", "(Ljava/lang/Class;" +
                                        ")Ljava/lang/annotation/Annotation;");
        getAnnotations_mid0 = clazz
                              .GetMethod("getAnnotations",
                                         "()[Ljava/lang/annotation/" +
                                         "Annotation;");
        getDeclaredAnnotations_mid0 = clazz
                                      .GetMethod("getDeclaredAnnotations",
                                                 "()[Ljava/lang/annotation/" +
                                                 "Annotation;");
        isAnnotationPresent_mid0 = clazz
                                   .GetMethod("isAnnotationPresent", "(Ljava/" +
                                              "lang/Class;)Z");
        isAccessible_mid0 = clazz.GetMethod("isAccessible", "()Z");
        // setAccessible is resolved twice. The static form takes an AccessibleObject array and a
        // flag, and the instance form "(Z)V" takes only the flag.
        setAccessible_mid0 = clazz
                             .GetStaticMethod("setAccessible", "([Ljava/lang/" +
                                              "reflect/AccessibleObject;Z)V");
        setAccessible_mid1 = clazz
                             .GetMethod("setAccessible", "(Z)V");
    }
    protected AccessibleObject(Caffeine.Jni.JConstructor ctr,
                               params object[] args)
            : base(ctr, args) {
    }
    public AccessibleObject(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    public virtual java.lang.annotation.Annotation
    getAnnotation(java.lang.Class arg0) {
        // The returned reference is wrapped in AnnotationJNIImpl, which is handed back as the
        // declared Annotation type.
        var __return = new java.lang.annotation.AnnotationJNIImpl(getAnnotation_mid0
                .CallObject(this,
                            arg0));
        return __return;
    }
    public virtual java.lang.annotation.Annotation[] getAnnotations() {
        var __rjt = new Caffeine.Jni.JObjectArray(getAnnotations_mid0.CallObject(this));
        // The cast through object is checked at run time and holds only if Elements is really an
        // AnnotationJNIImpl array or an array of a subtype. It is then returned as Annotation[]
        // through array covariance.
        var __return = (java.lang.annotation.AnnotationJNIImpl[])(object)((Caffeine.Jni.JArray)__rjt).Elements;
        return __return;
    }
    public virtual java.lang.annotation.Annotation[]
    getDeclaredAnnotations() {
        // Uses the same array handling as getAnnotations, but with the declared-annotations ID.
        var __rdt = getDeclaredAnnotations_mid0
                    .CallObject(this);
        var __rjt = new Caffeine.Jni.JObjectArray(__rdt);
        var __return = (java.lang.annotation.AnnotationJNIImpl[])(object)((Caffeine.Jni.JArray)__rjt).Elements;
        return __return;
    }
    public virtual bool isAnnotationPresent(java.lang.Class arg0) {
        var __return = isAnnotationPresent_mid0
                       .CallBoolean(this, arg0);
        return __return;
    }
    public virtual bool isAccessible() {
        var __return = isAccessible_mid0.CallBoolean(this);
        return __return;
    }
    /// <summary>
    /// Passes a null receiver for the static ID, then the array and the flag in descriptor order.
    /// </summary>
    public static void setAccessible(
            java.lang.reflect.AccessibleObject[] arg0, bool arg1) {
        setAccessible_mid0
        .CallVoid((Caffeine.Jni.JObject)null, arg0, arg1);
    }
    /// <summary>
    /// The instance form sets the flag on this one object through the "(Z)V" ID.
    /// </summary>
    public virtual void setAccessible(bool arg0) {
        setAccessible_mid1
        .CallVoid(this, arg0);
    }
}
} // namespace java.lang.reflect
