/*
 * Wraps any Java object that implements java.net.SocketOption so C# code can read its name and
 * type. The static constructor resolves the interface and its two method handles. name and type
 * call those handles on the wrapped object and wrap the results as String and Class proxies.
 */
namespace java.net
{

public sealed class SocketOptionJNIImpl : java.lang.Object, java.net.SocketOption
{
    private static readonly Caffeine.Jni.JClass clazz;

    static SocketOptionJNIImpl()
    {
        clazz = Caffeine.Jni.JClass.ForName("java/net/SocketOption");
        name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
        type_mid1 = clazz.GetMethod("type", "()Ljava/lang/Class;");
    }

    public SocketOptionJNIImpl(Caffeine.Jni.JObject other)
        : base(other)
    {
    }

    public static Caffeine.Jni.JClass JClass
    {
        get
        {
            return clazz;
        }
    }

        private static readonly Caffeine.Jni.JMethod name_mid0;

        public java.lang.String name()
        {
            java.lang.String r;
            // The receiver is cast through java.lang.Object to the JNI object reference that
            // CallObject takes. The empty array matches the "()" descriptor.
            r = new java.lang.String(name_mid0.CallObject((Caffeine.Jni.JObject)(java.lang.Object)this, new object[]{}));
            return r;
        }
        private static readonly Caffeine.Jni.JMethod type_mid1;

        public java.lang.Class type()
        {
            java.lang.Class r;
            r = new java.lang.Class(type_mid1.CallObject((Caffeine.Jni.JObject)(java.lang.Object)this, new object[]{}));
            return r;
        }
}

}
