/*
 * Wraps a Java object implementing javax.naming.spi.DirObjectFactory and forwards its two
 * getObjectInstance overloads to it. Both method IDs are resolved once from the interface, and
 * each call wraps the returned reference as a plain java.lang.Object.
 */
using Caffeine.Jni;

namespace javax.naming.spi;

public sealed class DirObjectFactoryJNIImpl : java.lang.Object, global::javax.naming.spi.DirObjectFactory
{
    private static readonly JClass clazz = JClass.ForName("javax/naming/spi/DirObjectFactory");
    /// <summary>
    /// This five-argument form takes the same four arguments as the next overload plus an
    /// Attributes. The C# overload picked by argument count decides which Java method runs.
    /// </summary>
    private static readonly JMethod getObjectInstance_mid0 = clazz.GetMethod("getObjectInstance", "(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;Ljavax/naming/directory/Attributes;)Ljava/lang/Object;");
    private static readonly JMethod getObjectInstance_mid1 = clazz.GetMethod("getObjectInstance", "(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;)Ljava/lang/Object;");

    /// <summary>
    /// Wraps an existing Java reference; no Java constructor is run.
    /// </summary>
    public DirObjectFactoryJNIImpl(JObject other) : base(other)
    {}

    public static JClass JClass => clazz;

    public global::java.lang.Object getObjectInstance(global::java.lang.Object arg0, global::javax.naming.Name arg1, global::javax.naming.Context arg2, global::java.util.Hashtable arg3, global::javax.naming.directory.Attributes arg4)
    {
        global::java.lang.Object __result = new global::java.lang.Object(getObjectInstance_mid0.CallObject(this, arg0, arg1, arg2, arg3, arg4));
        return __result;
    }

    public global::java.lang.Object getObjectInstance(global::java.lang.Object arg0, global::javax.naming.Name arg1, global::javax.naming.Context arg2, global::java.util.Hashtable arg3)
    {
        global::java.lang.Object __result = new global::java.lang.Object(getObjectInstance_mid1.CallObject(this, arg0, arg1, arg2, arg3));
        return __result;
    }
}
