/*
 * Proxy for Java's java.nio.file.NotLinkException. The two public constructors create a new Java
 * exception through constructor handles that the static constructor looks up by descriptor: one
 * takes a single String and the other takes three Strings. The JObject constructor wraps an
 * existing Java instance.
 */
namespace java.nio.file
{

public class NotLinkException : java.nio.file.FileSystemException
{
    private static readonly Caffeine.Jni.JClass clazz;

    static NotLinkException()
    {
        clazz = Caffeine.Jni.JClass.ForName("java/nio/file/NotLinkException");
        // GetConstructor picks the Java constructor by descriptor. Constructors always have a V
        // return in JNI descriptors.
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
    }

    public NotLinkException(java.lang.String arg0) : base(ctor0, new object[]{arg0})
    {
    }

    public NotLinkException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) : base(ctor1, new object[]{arg0, arg1, arg2})
    {
    }

    protected NotLinkException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    public NotLinkException(Caffeine.Jni.JObject other) : base(other)
    {
    }

    public static Caffeine.Jni.JClass JClass
    {
        get
        {
            return clazz;
        }
    }

        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
}

}
