/*
 * Lets C# code call a Java object that implements java.lang.instrument.Instrumentation. The static
 * constructor resolves the interface and the ID of each of its methods by JNI descriptor, and each
 * method forwards its arguments with the wrapped object as receiver. The only constructor takes an
 * existing Java object, so this class never creates an Instrumentation itself. Methods returning
 * Java arrays wrap the reference in a JObjectArray and cast its Elements to the declared C# array
 * type. Methods taking a lone Java array first put it inside a one-element object array.
 */
namespace java.lang.instrument {
public sealed class InstrumentationJNIImpl : java.lang.Object,
        java.lang.instrument.Instrumentation {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod addTransformer_mid0;
    private static readonly Caffeine.Jni.JMethod addTransformer_mid1;
    private static readonly Caffeine.Jni.JMethod appendToBootstrapClassLoaderSearch_mid0;
    private static readonly Caffeine.Jni.JMethod appendToSystemClassLoaderSearch_mid0;
    private static readonly Caffeine.Jni.JMethod getAllLoadedClasses_mid0;
    private static readonly Caffeine.Jni.JMethod getInitiatedClasses_mid0;
    private static readonly Caffeine.Jni.JMethod getObjectSize_mid0;
    private static readonly Caffeine.Jni.JMethod isModifiableClass_mid0;
    private static readonly Caffeine.Jni.JMethod isNativeMethodPrefixSupported_mid0;
    private static readonly Caffeine.Jni.JMethod isRedefineClassesSupported_mid0;
    private static readonly Caffeine.Jni.JMethod isRetransformClassesSupported_mid0;
    private static readonly Caffeine.Jni.JMethod redefineClasses_mid0;
    private static readonly Caffeine.Jni.JMethod removeTransformer_mid0;
    private static readonly Caffeine.Jni.JMethod retransformClasses_mid0;
    private static readonly Caffeine.Jni.JMethod setNativeMethodPrefix_mid0;
    static InstrumentationJNIImpl() {
        // The method IDs come from the interface rather than a concrete class. Calls through them
        // dispatch to whatever class the wrapped object actually has.
        clazz = Caffeine.Jni.JClass
                .ForName("java/lang/instrument/Instrumentation");
        // The two addTransformer overloads differ by the trailing "Z" of this descriptor, a
        // boolean that the other one lacks.
        addTransformer_mid0 = clazz
                              .GetMethod("addTransformer", "(Ljava/lang/" +
                                         "instrument/ClassFileTransformer;" +
                                         "Z)V");
        addTransformer_mid1 = clazz
                              .GetMethod("addTransformer",
                                         "(Ljava/lang/instrument/" +
                                         "ClassFileTransformer;)V");
        appendToBootstrapClassLoaderSearch_mid0 = clazz
                .GetMethod("appendToBootstrapClassLoaderSearch", "(Ljava/" +
                           "util/jar/JarFile;)V");
        appendToSystemClassLoaderSearch_mid0 = clazz
                                               .GetMethod("appendToSystemClassLoaderSearch", "(Ljava/util/jar/JarFile;)V");
        getAllLoadedClasses_mid0 = clazz
                                   .GetMethod("getAllLoadedClasses", "()[Ljava/lang/Class;");
        getInitiatedClasses_mid0 = clazz
                                   .GetMethod("getInitiatedClasses", "(Ljava/lang/ClassLoader;" +
                                              ")[Ljava/lang/Class;");
        getObjectSize_mid0 = clazz
                             .GetMethod("getObjectSize", "(Ljava/lang/Object;)J");
        isModifiableClass_mid0 = clazz
                                 .GetMethod("isModifiableClass", "(Ljava/lang/Class;)Z");
        isNativeMethodPrefixSupported_mid0 = clazz
                                             .GetMethod("isNativeMethodPrefixSupported", "()Z");
        isRedefineClassesSupported_mid0 = clazz
                                          .GetMethod("isRedefineClassesSupported", "()Z");
        isRetransformClassesSupported_mid0 = clazz
                                             .GetMethod("isRetransformClassesSupported", "()Z");
        redefineClasses_mid0 = clazz
                               .GetMethod("redefineClasses", "([Ljava/lang/instrument/" +
                                          "ClassDefinition;)V");
        removeTransformer_mid0 = clazz
                                 .GetMethod("removeTransformer", "(Ljava/lang/instrument/" +
                                            "ClassFileTransformer;)Z");
        retransformClasses_mid0 = clazz
                                  .GetMethod("retransformClasses", "([Ljava/lang/Class;)V");
        setNativeMethodPrefix_mid0 = clazz
                                     .GetMethod("setNativeMethodPrefix",
                                                "(Ljava/lang/instrument/" +
                                                "ClassFileTransformer;" +
                                                "Ljava/lang/String;)V");
    }
    /// <summary>
    /// The only way to get an instance is to wrap a Java reference obtained elsewhere.
    /// </summary>
    public InstrumentationJNIImpl(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    /// <summary>
    /// arg1 fills the boolean slot given by "Z" in the descriptor, after the transformer.
    /// </summary>
    public void addTransformer(
            java.lang.instrument.ClassFileTransformer arg0, bool arg1) {
        addTransformer_mid0.CallVoid(this, arg0, arg1);
    }
    public void addTransformer(
            java.lang.instrument.ClassFileTransformer arg0) {
        addTransformer_mid1
        .CallVoid(this, arg0);
    }
    public void
    appendToBootstrapClassLoaderSearch(java.util.jar.JarFile arg0) {
        appendToBootstrapClassLoaderSearch_mid0
        .CallVoid(this, arg0);
    }
    public void appendToSystemClassLoaderSearch(java.util.jar.JarFile arg0) {
        appendToSystemClassLoaderSearch_mid0
        .CallVoid(this, arg0);
    }
    public java.lang.Class[] getAllLoadedClasses() {
        var __rjt = new Caffeine.Jni.JObjectArray(getAllLoadedClasses_mid0.CallObject(this));
        // Casting through object moves the check to run time. The cast succeeds only if Elements
        // really is an array whose element type is java.lang.Class or derives from it.
        var __return = (java.lang.Class[])(object)((Caffeine.Jni.JArray)__rjt).Elements;
        return __return;
    }
    public java.lang.Class[] getInitiatedClasses(java.lang.ClassLoader arg0) {
        // Follows the same path as getAllLoadedClasses, with the class loader as the only
        // argument.
        var __rdt = getInitiatedClasses_mid0
                    .CallObject(this, arg0);
        var __rjt = new Caffeine.Jni.JObjectArray(__rdt);
        var __return = (java.lang.Class[])(object)((Caffeine.Jni.JArray)__rjt).Elements;
        return __return;
    }
    /// <summary>
    /// The "J" return in the descriptor maps to a C# long and is passed back unchanged.
    /// </summary>
    public long getObjectSize(java.lang.Object arg0) {
        var __return = getObjectSize_mid0
                       .CallLong(this, arg0);
        return __return;
    }
    public bool isModifiableClass(java.lang.Class arg0) {
        var __return = isModifiableClass_mid0
                       .CallBoolean(this, arg0);
        return __return;
    }
    public bool isNativeMethodPrefixSupported() {
        var __return = isNativeMethodPrefixSupported_mid0.CallBoolean(this);
        return __return;
    }
    public bool isRedefineClassesSupported() {
        var __return = isRedefineClassesSupported_mid0.CallBoolean(this);
        return __return;
    }
    public bool isRetransformClassesSupported() {
        var __return = isRetransformClassesSupported_mid0
                       .CallBoolean(this);
        return __return;
    }
    public void
    redefineClasses(java.lang.instrument.ClassDefinition[] arg0) {
        // The ClassDefinition array goes inside a new one-element object array, so it reaches Java
        // as the single argument of the descriptor. The array is not taken as the argument list
        // itself.
        redefineClasses_mid0.CallVoid(this, new object[]{arg0});
    }
    public bool
    removeTransformer(java.lang.instrument.ClassFileTransformer arg0) {
        var __return = removeTransformer_mid0
                       .CallBoolean(this, arg0);
        return __return;
    }
    public void retransformClasses(java.lang.Class[] arg0) {
        // Uses the same one-element wrapping as redefineClasses, here for the Class array.
        retransformClasses_mid0.CallVoid(this, new object[]{arg0});
    }
    /// <summary>
    /// Both arguments are forwarded in descriptor order: the transformer first, then the String.
    /// </summary>
    public void setNativeMethodPrefix(
            java.lang.instrument.ClassFileTransformer arg0,
            java.lang.String arg1) {
        setNativeMethodPrefix_mid0
        .CallVoid(this, arg0, arg1);
    }
}
} // namespace java.lang.instrument
