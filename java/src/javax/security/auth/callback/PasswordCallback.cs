/*
 * Wraps a Java password callback whose prompt and echo flag are set only by its single
 * constructor. The password is then stored, read back as a char array and cleared through method
 * IDs resolved once in the static constructor. Every operation acts on the Java object, not on C#
 * state.
 */
using System;
using Caffeine.Jni;


namespace javax.security.auth.callback {
public class PasswordCallback : java.lang.Object, Callback, java.io.Serializable {
    private static readonly JClass clazz;

    static PasswordCallback() {
        clazz = JClass.ForName("javax/security/auth/callback/PasswordCallback");
        // The descriptor (String, boolean) fixes the argument order: prompt first, echo flag
        // second. The C# constructor passes them in the same order.
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;Z)V");
        clearPassword_mid0 = clazz.GetMethod("clearPassword", "()V");
        getPassword_mid1 = clazz.GetMethod("getPassword", "()[C");
        setPassword_mid2 = clazz.GetMethod("setPassword", "([C)V");
        getPrompt_mid3 = clazz.GetMethod("getPrompt", "()Ljava/lang/String;");
        isEchoOn_mid4 = clazz.GetMethod("isEchoOn", "()Z");
    }

    private static readonly JConstructor ctor0;
    public PasswordCallback(java.lang.String arg0, bool arg1)
        : base(ctor0, arg0, arg1)
    {
    }

    protected PasswordCallback(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public PasswordCallback(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }

    private static readonly JMethod clearPassword_mid0;
    public virtual void clearPassword()
    {
        clearPassword_mid0.CallVoid(this);
    }

    private static readonly JMethod getPassword_mid1;
    public virtual char[] getPassword()
    {
        // The returned Java char array is wrapped and its Elements are cast through object. That
        // double cast compiles for any element type and is only checked at run time. It throws
        // InvalidCastException unless Elements really is a char[].
        char[] __ret = (char[])(object)new JCharArray(getPassword_mid1.CallObject(this)).Elements;
        return __ret;
    }

    private static readonly JMethod setPassword_mid2;
    public virtual void setPassword(char[] arg0)
    {
        setPassword_mid2.CallVoid(this, arg0);
    }

    private static readonly JMethod getPrompt_mid3;
    public virtual java.lang.String getPrompt()
    {
        java.lang.String __ret = new java.lang.String(getPrompt_mid3.CallObject(this));
        return __ret;
    }

    private static readonly JMethod isEchoOn_mid4;
    public virtual bool isEchoOn()
    {
        bool __ret = isEchoOn_mid4.CallBoolean(this);
        return __ret;
    }

}

}
