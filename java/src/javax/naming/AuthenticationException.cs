/*
 * Exposes the Java class javax.naming.AuthenticationException to C#. The class and its two
 * constructors are looked up once, when the type initializes, and then used to create or wrap Java
 * instances through the base exception wrapper.
 */
using Caffeine.Jni;

namespace javax.naming;

public class AuthenticationException : global::javax.naming.NamingSecurityException
{
    private static readonly JClass clazz = JClass.ForName("javax/naming/AuthenticationException");
    /// <summary>
    /// The descriptor takes one Java String and returns void (V), as every JNI constructor
    /// signature does.
    /// </summary>
    private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
    private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");

    public AuthenticationException(global::java.lang.String arg0) : base(ctor0, arg0)
    {}

    public AuthenticationException() : base(ctor1)
    {}

    protected AuthenticationException(JConstructor ctr, params object[] args) : base(ctr, args)
    {}

    public AuthenticationException(JObject other) : base(other)
    {}

    public static JClass JClass => clazz;
}
