/*
 * Wraps the Java java/lang/Shutdown class for C# code. It exposes only the Java class handle,
 * which is resolved once when the type is first used.
 */
using System;
using Caffeine.Jni;
using Object = java.lang.Object;

namespace java.lang {
internal class Shutdown: Object {
    private static readonly JClass clazz;

    static Shutdown()
    {
        clazz = JClass.ForName("java/lang/Shutdown");
    }

    protected Shutdown(JConstructor ctr, params object[] args): base(ctr, args)
    {
    }

    public Shutdown(JObject other): base(other)
    {
    }

    /// <summary>
    /// Gets the mapped java `Class` for this class
    /// </summary>
    public new static JClass JClass
    {
        // This returns the handle resolved in the static constructor and hides the base class's
        // JClass.
        get {
            return clazz;
        }
    }
}
}
