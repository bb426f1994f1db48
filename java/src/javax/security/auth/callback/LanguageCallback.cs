/*
 * Wraps a Java language callback. The static constructor resolves the class, its no-argument
 * constructor and the locale getter and setter once. Each C# method then forwards to the matching
 * Java method on the wrapped object, so the locale is stored and read only on the Java side.
 */
using System;
using Caffeine.Jni;


namespace javax.security.auth.callback {
public class LanguageCallback : java.lang.Object, Callback, java.io.Serializable {
    private static readonly JClass clazz;

    static LanguageCallback() {
        clazz = JClass.ForName("javax/security/auth/callback/LanguageCallback");
        ctor0 = clazz.GetConstructor("()V");
        getLocale_mid0 = clazz.GetMethod("getLocale", "()Ljava/util/Locale;");
        setLocale_mid1 = clazz.GetMethod("setLocale", "(Ljava/util/Locale;)V");
    }

    private static readonly JConstructor ctor0;
    public LanguageCallback()
        : base(ctor0)
    {
    }

    protected LanguageCallback(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    /// <summary>
    /// Wraps an existing Java reference without running any Java constructor.
    /// </summary>
    public LanguageCallback(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }

    private static readonly JMethod getLocale_mid0;
    public virtual java.util.Locale getLocale()
    {
        // Each call builds a fresh Locale wrapper around the returned reference, so two calls
        // yield distinct C# objects even for the same Java locale.
        java.util.Locale __ret = new java.util.Locale(getLocale_mid0.CallObject(this));
        return __ret;
    }

    private static readonly JMethod setLocale_mid1;
    public virtual void setLocale(java.util.Locale arg0)
    {
        setLocale_mid1.CallVoid(this, arg0);
    }

}

}
