/*
 * Proxy for Java's java.rmi.AccessException. The static constructor resolves the Java class and
 * two constructor handles. The message-only and message-plus-cause constructors create a new Java
 * exception through those handles, and the JObject constructor wraps an existing one.
 */
namespace java.rmi
{

public class AccessException : java.rmi.RemoteException
{
    private static readonly Caffeine.Jni.JClass clazz;

    static AccessException()
    {
        clazz = Caffeine.Jni.JClass.ForName("java/rmi/AccessException");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        // This descriptor takes a String message and a java.lang.Exception cause, matching the
        // two-argument constructor below.
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
    }

    public AccessException(java.lang.String arg0) : base(ctor0, new object[]{arg0})
    {
    }

    public AccessException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, new object[]{arg0, arg1})
    {
    }

    protected AccessException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    public AccessException(Caffeine.Jni.JObject other) : base(other)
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
