/*
 * Wraps the Java error raised when stream factory configuration fails. Its five constructors map
 * one-to-one onto Java constructor descriptors. Accessors return the wrapped exception, the cause
 * and the message. Every call is forwarded through IDs resolved once in the static constructor.
 */
using System;
using Caffeine.Jni;


namespace javax.xml.stream {
public class FactoryConfigurationError : java.lang.Error {
    private static readonly JClass clazz;

    static FactoryConfigurationError() {
        clazz = JClass.ForName("javax/xml/stream/FactoryConfigurationError");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
        ctor2 = clazz.GetConstructor("(Ljava/lang/Exception;Ljava/lang/String;)V");
        ctor3 = clazz.GetConstructor("(Ljava/lang/Exception;)V");
        ctor4 = clazz.GetConstructor("()V");
        getException_mid0 = clazz.GetMethod("getException", "()Ljava/lang/Exception;");
        getCause_mid1 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
        getMessage_mid2 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
    }

    private static readonly JConstructor ctor0;
    public FactoryConfigurationError(java.lang.String arg0)
        : base(ctor0, arg0)
    {
    }

    private static readonly JConstructor ctor1;
    /// <summary>
    /// This overload and the next reach different Java constructors, chosen only by argument order.
    /// A call passing the null literal for both arguments is ambiguous in C# and needs a cast to
    /// pick one.
    /// </summary>
    public FactoryConfigurationError(java.lang.String arg0, java.lang.Exception arg1)
        : base(ctor1, arg0, arg1)
    {
    }

    private static readonly JConstructor ctor2;
    public FactoryConfigurationError(java.lang.Exception arg0, java.lang.String arg1)
        : base(ctor2, arg0, arg1)
    {
    }

    private static readonly JConstructor ctor3;
    public FactoryConfigurationError(java.lang.Exception arg0)
        : base(ctor3, arg0)
    {
    }

    private static readonly JConstructor ctor4;
    public FactoryConfigurationError()
        : base(ctor4)
    {
    }

    protected FactoryConfigurationError(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public FactoryConfigurationError(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }

    private static readonly JMethod getException_mid0;
    public virtual java.lang.Exception getException()
    {
        // The result is always wrapped as java.lang.Exception, whatever subclass the Java object
        // is. C# type tests on it therefore see only the base wrapper.
        java.lang.Exception __ret = new java.lang.Exception(getException_mid0.CallObject(this));
        return __ret;
    }

    private static readonly JMethod getCause_mid1;
    public override java.lang.Throwable getCause()
    {
        // getCause and getMessage override the base Throwable wrapper and call the IDs resolved on
        // this class.
        java.lang.Throwable __ret = new java.lang.Throwable(getCause_mid1.CallObject(this));
        return __ret;
    }

    private static readonly JMethod getMessage_mid2;
    public override java.lang.String getMessage()
    {
        java.lang.String __ret = new java.lang.String(getMessage_mid2.CallObject(this));
        return __ret;
    }

}

}
