/*
 * Wraps an existing Java object that implements java.lang.reflect.InvocationHandler. The static
 * constructor resolves the interface and the ID of its invoke method. invoke forwards an Object, a
 * Method and an Object array to Java, with the wrapped handler as receiver. The Java result comes
 * back wrapped in a base Object wrapper.
 */
namespace java.lang.reflect {
public sealed class InvocationHandlerJNIImpl : java.lang.Object,
        java.lang.reflect.InvocationHandler {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod invoke_mid0;
    static InvocationHandlerJNIImpl() {
        clazz = Caffeine.Jni.JClass.ForName("java/lang/reflect/InvocationHandler");
        invoke_mid0 = clazz
                      .GetMethod("invoke", "(Ljava/lang/Object;" +
                                 "Ljava/lang/reflect/Method;" +
                                 "[Ljava/lang/Object;)" +
                                 "Ljava/lang/Object;");
    }
    public InvocationHandlerJNIImpl(Caffeine.Jni.JObject other) : base(other) {
    }
    public static Caffeine.Jni.JClass JClass {
        get {
            return clazz;
        }
    }
    public java.lang.Object invoke(java.lang.Object arg0,
                              java.lang.reflect.Method arg1,
                              java.lang.Object[] arg2) {
        // Arguments go in the descriptor's order: the Object, the Method, then the Object array.
        var __return = new Object(invoke_mid0.CallObject(this, arg0, arg1, arg2));
        return __return;
    }
}
} // namespace java.lang.reflect
