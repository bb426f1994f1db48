/*
 * Mirrors the Java class javax.tools.SimpleJavaFileObject, forwarding each file-object operation
 * to Java through method IDs resolved once at type initialization. Every method is virtual and the
 * extra constructor is protected, so C# subclasses can replace single operations while the rest
 * still go to Java. Each call wraps the returned reference in a new C# object. Concrete types such
 * as String, URI and the Kind, Modifier and NestingKind enums are wrapped directly, while
 * interfaces and abstract stream types go through their JNIImpl wrappers.
 */
using Caffeine.Jni;

namespace javax.tools;

public class SimpleJavaFileObject : java.lang.Object, global::javax.tools.JavaFileObject
{
    private static readonly JClass clazz = JClass.ForName("javax/tools/SimpleJavaFileObject");
    private static readonly JMethod getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
    private static readonly JMethod delete_mid1 = clazz.GetMethod("delete", "()Z");
    private static readonly JMethod getLastModified_mid2 = clazz.GetMethod("getLastModified", "()J");
    private static readonly JMethod toUri_mid3 = clazz.GetMethod("toUri", "()Ljava/net/URI;");
    /// <summary>
    /// Nested Java types carry a dollar sign in descriptors, so JavaFileObject$Kind here is the C#
    /// JavaFileObject_Kind.
    /// </summary>
    private static readonly JMethod getKind_mid4 = clazz.GetMethod("getKind", "()Ljavax/tools/JavaFileObject$Kind;");
    /// <summary>
    /// Z is the JNI code for boolean, so getCharContent and openReader each take one bool, which is
    /// passed through unchanged.
    /// </summary>
    private static readonly JMethod getCharContent_mid5 = clazz.GetMethod("getCharContent", "(Z)Ljava/lang/CharSequence;");
    private static readonly JMethod openInputStream_mid6 = clazz.GetMethod("openInputStream", "()Ljava/io/InputStream;");
    private static readonly JMethod openOutputStream_mid7 = clazz.GetMethod("openOutputStream", "()Ljava/io/OutputStream;");
    private static readonly JMethod openReader_mid8 = clazz.GetMethod("openReader", "(Z)Ljava/io/Reader;");
    private static readonly JMethod openWriter_mid9 = clazz.GetMethod("openWriter", "()Ljava/io/Writer;");
    private static readonly JMethod getAccessLevel_mid10 = clazz.GetMethod("getAccessLevel", "()Ljavax/lang/model/element/Modifier;");
    private static readonly JMethod getNestingKind_mid11 = clazz.GetMethod("getNestingKind", "()Ljavax/lang/model/element/NestingKind;");
    /// <summary>
    /// This takes a String and a Kind and returns boolean (Z), which is why isNameCompatible uses
    /// CallBoolean.
    /// </summary>
    private static readonly JMethod isNameCompatible_mid12 = clazz.GetMethod("isNameCompatible", "(Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;)Z");
    private static readonly JMethod toString_mid13 = clazz.GetMethod("toString", "()Ljava/lang/String;");

    /// <summary>
    /// Subclasses pass their own constructor ID and arguments here, so the Java object is created
    /// with the subclass's constructor. This class resolves no constructor of its own.
    /// </summary>
    protected SimpleJavaFileObject(JConstructor ctr, params object[] args) : base(ctr, args)
    {}

    public SimpleJavaFileObject(JObject other) : base(other)
    {}

    public static JClass JClass => clazz;

    public virtual global::java.lang.String getName()
    {
        global::java.lang.String __result = new global::java.lang.String(getName_mid0.CallObject(this));
        return __result;
    }

    public virtual bool delete()
    {
        bool __result = delete_mid1.CallBoolean(this);
        return __result;
    }

    public virtual long getLastModified()
    {
        // J in the descriptor means a Java long, which is read with CallLong and returned as is
        // with no unit conversion.
        long __result = getLastModified_mid2.CallLong(this);
        return __result;
    }

    public virtual global::java.net.URI toUri()
    {
        global::java.net.URI __result = new global::java.net.URI(toUri_mid3.CallObject(this));
        return __result;
    }

    public virtual global::javax.tools.JavaFileObject_Kind getKind()
    {
        global::javax.tools.JavaFileObject_Kind __result = new global::javax.tools.JavaFileObject_Kind(getKind_mid4.CallObject(this));
        return __result;
    }

    public virtual global::java.lang.CharSequence getCharContent(bool arg0)
    {
        // CharSequence is a Java interface, so the result needs the CharSequenceJNIImpl wrapper
        // rather than a direct instance.
        global::java.lang.CharSequence __result = new global::java.lang.CharSequenceJNIImpl(getCharContent_mid5.CallObject(this, arg0));
        return __result;
    }

    public virtual global::java.io.InputStream openInputStream()
    {
        // The stream reference is wrapped in InputStreamJNIImpl because the Java stream type is
        // abstract. The output, reader and writer methods below follow the same pattern.
        global::java.io.InputStream __result = new global::java.io.InputStreamJNIImpl(openInputStream_mid6.CallObject(this));
        return __result;
    }

    public virtual global::java.io.OutputStream openOutputStream()
    {
        global::java.io.OutputStream __result = new global::java.io.OutputStreamJNIImpl(openOutputStream_mid7.CallObject(this));
        return __result;
    }

    public virtual global::java.io.Reader openReader(bool arg0)
    {
        global::java.io.Reader __result = new global::java.io.ReaderJNIImpl(openReader_mid8.CallObject(this, arg0));
        return __result;
    }

    public virtual global::java.io.Writer openWriter()
    {
        global::java.io.Writer __result = new global::java.io.WriterJNIImpl(openWriter_mid9.CallObject(this));
        return __result;
    }

    public virtual global::javax.lang.model.element.Modifier getAccessLevel()
    {
        global::javax.lang.model.element.Modifier __result = new global::javax.lang.model.element.Modifier(getAccessLevel_mid10.CallObject(this));
        return __result;
    }

    public virtual global::javax.lang.model.element.NestingKind getNestingKind()
    {
        global::javax.lang.model.element.NestingKind __result = new global::javax.lang.model.element.NestingKind(getNestingKind_mid11.CallObject(this));
        return __result;
    }

    public virtual bool isNameCompatible(global::java.lang.String arg0, global::javax.tools.JavaFileObject_Kind arg1)
    {
        bool __result = isNameCompatible_mid12.CallBoolean(this, arg0, arg1);
        return __result;
    }

    /// <summary>
    /// This calls toString through this class's method ID. Java dispatch is virtual, so a Java
    /// subclass's own toString still runs.
    /// </summary>
    public override global::java.lang.String toString()
    {
        global::java.lang.String __result = new global::java.lang.String(toString_mid13.CallObject(this));
        return __result;
    }
}
