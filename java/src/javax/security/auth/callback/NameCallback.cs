/*
 * Wraps a Java name callback, with construction and each accessor forwarded to Java through IDs
 * resolved once in the static constructor. The prompt and the optional default name are supplied
 * only by the chosen constructor, since no wrapper method sets them afterwards. The name itself is
 * written and read later through the setName and getName pair.
 */
using System;
using Caffeine.Jni;


namespace javax.security.auth.callback {
public class NameCallback : java.lang.Object, Callback, java.io.Serializable {
    private static readonly JClass clazz;

    static NameCallback() {
        clazz = JClass.ForName("javax/security/auth/callback/NameCallback");
        // The one-string descriptor takes only the prompt. The two-string descriptor used by ctor1
        // also passes a default name, and the C# overloads pick between them by argument count.
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        setName_mid1 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
        getDefaultName_mid2 = clazz.GetMethod("getDefaultName", "()Ljava/lang/String;");
        getPrompt_mid3 = clazz.GetMethod("getPrompt", "()Ljava/lang/String;");
    }

    private static readonly JConstructor ctor0;
    public NameCallback(java.lang.String arg0)
        : base(ctor0, arg0)
    {
    }

    private static readonly JConstructor ctor1;
    public NameCallback(java.lang.String arg0, java.lang.String arg1)
        : base(ctor1, arg0, arg1)
    {
    }

    protected NameCallback(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public NameCallback(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }

    private static readonly JMethod getName_mid0;
    public virtual java.lang.String getName()
    {
        // Every getter wraps the returned reference in a new String wrapper on each call. Nothing
        // is cached on the C# side, so a value set through setName is seen by the next getName.
        java.lang.String __ret = new java.lang.String(getName_mid0.CallObject(this));
        return __ret;
    }

    private static readonly JMethod setName_mid1;
    public virtual void setName(java.lang.String arg0)
    {
        // The argument goes straight to the Java setter and replaces whatever name the Java object
        // held before.
        setName_mid1.CallVoid(this, arg0);
    }

    private static readonly JMethod getDefaultName_mid2;
    public virtual java.lang.String getDefaultName()
    {
        java.lang.String __ret = new java.lang.String(getDefaultName_mid2.CallObject(this));
        return __ret;
    }

    private static readonly JMethod getPrompt_mid3;
    public virtual java.lang.String getPrompt()
    {
        java.lang.String __ret = new java.lang.String(getPrompt_mid3.CallObject(this));
        return __ret;
    }

}

}
