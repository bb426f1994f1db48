/*
 * Exposes the static API of Java's java.rmi.activation.Activatable to C#. The static constructor
 * resolves the class and eight static method handles, and the four exportObject overloads are told
 * apart only by their descriptors. Each static method packs its arguments in parameter order into
 * an array and calls its handle with a null receiver, because Java static calls have no instance.
 * Remote results are wrapped in the concrete RemoteJNIImpl type, and ActivationID results in an
 * ActivationID proxy. ActivatableJNIImpl, at the end, is a concrete subclass that only wraps
 * existing Java objects.
 */
namespace java.rmi.activation
{

public abstract class Activatable : java.rmi.server.RemoteServer
{
    private static readonly Caffeine.Jni.JClass clazz;

    static Activatable()
    {
        clazz = Caffeine.Jni.JClass.ForName("java/rmi/activation/Activatable");
        register_mid0 = clazz.GetStaticMethod("register", "(Ljava/rmi/activation/ActivationDesc;)Ljava/rmi/Remote;");
        // (Ljava/rmi/Remote;Z)Z takes a Remote and a boolean and returns a boolean.
        unexportObject_mid1 = clazz.GetStaticMethod("unexportObject", "(Ljava/rmi/Remote;Z)Z");
        exportObject_mid2 = clazz.GetStaticMethod("exportObject", "(Ljava/rmi/Remote;Ljava/rmi/activation/ActivationID;I)Ljava/rmi/Remote;");
        // This is the longest overload: Remote, String, MarshalledObject, boolean, int and the two
        // socket factories, returning an ActivationID. The overloads that take an ActivationID
        // return a Remote instead.
        exportObject_mid3 = clazz.GetStaticMethod("exportObject", "(Ljava/rmi/Remote;Ljava/lang/String;Ljava/rmi/MarshalledObject;ZILjava/rmi/server/RMIClientSocketFactory;Ljava/rmi/server/RMIServerSocketFactory;)Ljava/rmi/activation/ActivationID;");
        exportObject_mid4 = clazz.GetStaticMethod("exportObject", "(Ljava/rmi/Remote;Ljava/rmi/activation/ActivationID;ILjava/rmi/server/RMIClientSocketFactory;Ljava/rmi/server/RMIServerSocketFactory;)Ljava/rmi/Remote;");
        exportObject_mid5 = clazz.GetStaticMethod("exportObject", "(Ljava/rmi/Remote;Ljava/lang/String;Ljava/rmi/MarshalledObject;ZI)Ljava/rmi/activation/ActivationID;");
        unregister_mid6 = clazz.GetStaticMethod("unregister", "(Ljava/rmi/activation/ActivationID;)V");
        inactive_mid7 = clazz.GetStaticMethod("inactive", "(Ljava/rmi/activation/ActivationID;)Z");
    }

    protected Activatable(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    public Activatable(Caffeine.Jni.JObject other) : base(other)
    {
    }

    public static Caffeine.Jni.JClass JClass
    {
        get
        {
            return clazz;
        }
    }

        private static readonly Caffeine.Jni.JMethod register_mid0;
        private static readonly Caffeine.Jni.JMethod unexportObject_mid1;
        private static readonly Caffeine.Jni.JMethod exportObject_mid2;
        private static readonly Caffeine.Jni.JMethod exportObject_mid3;
        private static readonly Caffeine.Jni.JMethod exportObject_mid4;
        private static readonly Caffeine.Jni.JMethod exportObject_mid5;
        private static readonly Caffeine.Jni.JMethod unregister_mid6;
        private static readonly Caffeine.Jni.JMethod inactive_mid7;

        public static java.rmi.Remote register(java.rmi.activation.ActivationDesc arg0)
        {
            Caffeine.Jni.JMethod m = register_mid0;
            java.rmi.RemoteJNIImpl r;
            object[] a = new object[]{arg0};
            // A null receiver makes this a static call. The returned reference is wrapped in
            // RemoteJNIImpl, so callers get an object typed as java.rmi.Remote.
            r = new java.rmi.RemoteJNIImpl(m.CallObject(null, a));
            return r;
        }

        public static bool unexportObject(java.rmi.Remote arg0, bool arg1)
        {
            Caffeine.Jni.JMethod m = unexportObject_mid1;
            bool r;
            object[] a = new object[]{arg0, arg1};
            r = m.CallBoolean(null, a);
            return r;
        }

        public static java.rmi.Remote exportObject(java.rmi.Remote arg0, java.rmi.activation.ActivationID arg1, int arg2)
        {
            Caffeine.Jni.JMethod m = exportObject_mid2;
            java.rmi.RemoteJNIImpl r;
            object[] a = new object[]{arg0, arg1, arg2};
            r = new java.rmi.RemoteJNIImpl(m.CallObject(null, a));
            return r;
        }

        public static java.rmi.activation.ActivationID exportObject(java.rmi.Remote arg0, java.lang.String arg1, java.rmi.MarshalledObject arg2, bool arg3, int arg4, java.rmi.server.RMIClientSocketFactory arg5, java.rmi.server.RMIServerSocketFactory arg6)
        {
            Caffeine.Jni.JMethod m = exportObject_mid3;
            java.rmi.activation.ActivationID r;
            // The seven arguments must stay in this order, because the descriptor for
            // exportObject_mid3 matches them by position. The bool and int values go into the
            // object array boxed.
            object[] a = new object[]{arg0, arg1, arg2, arg3, arg4, arg5, arg6};
            r = new java.rmi.activation.ActivationID(m.CallObject(null, a));
            return r;
        }

        public static java.rmi.Remote exportObject(java.rmi.Remote arg0, java.rmi.activation.ActivationID arg1, int arg2, java.rmi.server.RMIClientSocketFactory arg3, java.rmi.server.RMIServerSocketFactory arg4)
        {
            Caffeine.Jni.JMethod m = exportObject_mid4;
            java.rmi.RemoteJNIImpl r;
            object[] a = new object[]{arg0, arg1, arg2, arg3, arg4};
            r = new java.rmi.RemoteJNIImpl(m.CallObject(null, a));
            return r;
        }

        public static java.rmi.activation.ActivationID exportObject(java.rmi.Remote arg0, java.lang.String arg1, java.rmi.MarshalledObject arg2, bool arg3, int arg4)
        {
            Caffeine.Jni.JMethod m = exportObject_mid5;
            java.rmi.activation.ActivationID r;
            // This is the same pattern without the two socket-factory arguments, and it matches
            // the five-parameter descriptor for exportObject_mid5.
            object[] a = new object[]{arg0, arg1, arg2, arg3, arg4};
            r = new java.rmi.activation.ActivationID(m.CallObject(null, a));
            return r;
        }

        public static void unregister(java.rmi.activation.ActivationID arg0)
        {
            Caffeine.Jni.JMethod m = unregister_mid6;
            object[] a = new object[]{arg0};
            // unregister is void in Java, so CallVoid is used and nothing comes back.
            m.CallVoid(null, a);
        }

        public static bool inactive(java.rmi.activation.ActivationID arg0)
        {
            Caffeine.Jni.JMethod m = inactive_mid7;
            bool r;
            object[] a = new object[]{arg0};
            // The (Ljava/rmi/activation/ActivationID;)Z descriptor returns a Java boolean, which
            // CallBoolean gives as a C# bool.
            r = m.CallBoolean(null, a);
            return r;
        }
}

/// <summary>
/// Concrete subclass that lets an existing Java Activatable reference be held as the abstract type.
/// It resolves the class but no methods, because the wrapped methods are static on the base class.
/// </summary>
public sealed class ActivatableJNIImpl : java.rmi.activation.Activatable
{
    private static readonly Caffeine.Jni.JClass clazz;

    static ActivatableJNIImpl()
    {
        clazz = Caffeine.Jni.JClass.ForName("java/rmi/activation/Activatable");
    }

    public ActivatableJNIImpl(Caffeine.Jni.JObject other)
        : base(other)
    {
    }
}

}
