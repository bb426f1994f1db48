/*
 * Exposes the Java DestroyFailedException to C#. The static constructor resolves the class and
 * both of its constructors once, before first use. Each C# constructor then forwards to the Java
 * constructor with the matching descriptor through the base wrapper.
 */
using System;
using Caffeine.Jni;


namespace javax.security.auth {
public class DestroyFailedException : java.lang.Exception {
    private static readonly JClass clazz;

    static DestroyFailedException() {
        clazz = JClass.ForName("javax/security/auth/DestroyFailedException");
        ctor0 = clazz.GetConstructor("()V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }

    private static readonly JConstructor ctor0;
    public DestroyFailedException()
        : base(ctor0)
    {
    }

    private static readonly JConstructor ctor1;
    public DestroyFailedException(java.lang.String arg0)
        : base(ctor1, arg0)
    {
    }

    protected DestroyFailedException(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    /// <summary>
    /// Adopts an existing Java exception reference, so no Java constructor runs here.
    /// </summary>
    public DestroyFailedException(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }
}

}
