/*
 * Wraps the Java class java/sql/DataTruncation for .NET code through JNI. The static constructor
 * looks up the Java class, its two constructors and five getter methods once, and keeps their
 * handles in static fields. Each C# constructor passes its arguments to a Java constructor through
 * the base class, and each getter calls the matching Java method on the wrapped object.
 */
using Caffeine.Jni;
namespace java.sql {
public class DataTruncation : java.sql.SQLWarning {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JMethod getIndex_mid0;
    private static readonly JMethod getParameter_mid1;
    private static readonly JMethod getDataSize_mid2;
    private static readonly JMethod getRead_mid3;
    private static readonly JMethod getTransferSize_mid4;

    /// <summary>
    /// The JNI descriptors must match the Java signatures exactly; for example "(IZZII)V" takes
    /// int, boolean, boolean, int, int and returns void.
    /// </summary>
    static DataTruncation() {
        clazz = JClass.ForName("java/sql/DataTruncation");
        ctor0 = clazz.GetConstructor("(IZZII)V");
        ctor1 = clazz.GetConstructor("(IZZIILjava/lang/Throwable;)V");
        getIndex_mid0 = clazz.GetMethod("getIndex", "()I");
        getParameter_mid1 = clazz.GetMethod("getParameter", "()Z");
        getDataSize_mid2 = clazz.GetMethod("getDataSize", "()I");
        getRead_mid3 = clazz.GetMethod("getRead", "()Z");
        getTransferSize_mid4 = clazz.GetMethod("getTransferSize", "()I");
    }

    /// <summary>
    /// The five arguments go to the Java constructor in this order, as described by ctor0.
    /// </summary>
    public DataTruncation(int arg0, bool arg1, bool arg2, int arg3, int arg4) : base(ctor0, arg0, arg1, arg2, arg3, arg4) {
    }

    /// <summary>
    /// Same as the five-argument form, plus a Throwable as a sixth argument.
    /// </summary>
    public DataTruncation(int arg0, bool arg1, bool arg2, int arg3, int arg4, java.lang.Throwable arg5) : base(ctor1, arg0, arg1, arg2, arg3, arg4, arg5) {
    }

    protected DataTruncation(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    /// <summary>
    /// Wraps a Java object that already exists.
    /// </summary>
    public DataTruncation(JObject other) : base(other) {
    }

    public static JClass JClass {
        get {
            return clazz;
        }
    }

    /// <summary>
    /// Each getter calls its Java method on this object and returns the primitive result as is.
    /// </summary>
    public virtual int getIndex() {
        var ret = getIndex_mid0.CallInt(this);
        return ret;
    }

    public virtual bool getParameter() {
        var ret = getParameter_mid1.CallBoolean(this);
        return ret;
    }

    public virtual int getDataSize() {
        var ret = getDataSize_mid2.CallInt(this);
        return ret;
    }

    public virtual bool getRead() {
        var ret = getRead_mid3.CallBoolean(this);
        return ret;
    }

    public virtual int getTransferSize() {
        var ret = getTransferSize_mid4.CallInt(this);
        return ret;
    }
} // DataTruncation
} // java.sql
