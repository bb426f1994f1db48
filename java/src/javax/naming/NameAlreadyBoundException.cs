/*
 * Makes javax.naming.NameAlreadyBoundException usable from C#. Its class and constructors are
 * resolved once, and new Java instances are built by passing the chosen constructor up to the
 * NamingException wrapper.
 */
using Caffeine.Jni;

namespace javax.naming;

public class NameAlreadyBoundException : global::javax.naming.NamingException
{
    private static readonly JClass clazz = JClass.ForName("javax/naming/NameAlreadyBoundException");
    private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
    private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");

    public NameAlreadyBoundException(global::java.lang.String arg0) : base(ctor0, arg0)
    {}

    public NameAlreadyBoundException() : base(ctor1)
    {}

    /// <summary>
    /// Subclasses pass their own constructor ID and arguments up the chain, so the Java object is
    /// created with the subclass's constructor.
    /// </summary>
    protected NameAlreadyBoundException(JConstructor ctr, params object[] args) : base(ctr, args)
    {}

    public NameAlreadyBoundException(JObject other) : base(other)
    {}

    public static JClass JClass => clazz;
}
