/*
 * Concrete, sealed wrapper used for any Java Duration reference handed back to C#. It fills in
 * each member that Duration leaves abstract by calling the matching Java method through its own
 * method IDs, and it inherits Duration's concrete members unchanged. Duration-returning calls wrap
 * their result in another DurationJNIImpl, so chains such as a.add(b).negate() stay in this type.
 */
using Caffeine.Jni;

namespace javax.xml.datatype;

public sealed class DurationJNIImpl : global::javax.xml.datatype.Duration
{
    /// <summary>
    /// Looks up the same Java class as Duration. The IDs there are private, so this type keeps its
    /// own copies.
    /// </summary>
    private static readonly JClass clazz = JClass.ForName("javax/xml/datatype/Duration");
    private static readonly JMethod add_mid0 = clazz.GetMethod("add", "(Ljavax/xml/datatype/Duration;)Ljavax/xml/datatype/Duration;");
    private static readonly JMethod compare_mid1 = clazz.GetMethod("compare", "(Ljavax/xml/datatype/Duration;)I");
    private static readonly JMethod getField_mid2 = clazz.GetMethod("getField", "(Ljavax/xml/datatype/DatatypeConstants$Field;)Ljava/lang/Number;");
    private static readonly JMethod isSet_mid3 = clazz.GetMethod("isSet", "(Ljavax/xml/datatype/DatatypeConstants$Field;)Z");
    private static readonly JMethod multiply_mid8 = clazz.GetMethod("multiply", "(Ljava/math/BigDecimal;)Ljavax/xml/datatype/Duration;");
    private static readonly JMethod negate_mid9 = clazz.GetMethod("negate", "()Ljavax/xml/datatype/Duration;");
    private static readonly JMethod getSign_mid13 = clazz.GetMethod("getSign", "()I");
    private static readonly JMethod addTo_mid18 = clazz.GetMethod("addTo", "(Ljava/util/Calendar;)V");
    private static readonly JMethod normalizeWith_mid22 = clazz.GetMethod("normalizeWith", "(Ljava/util/Calendar;)Ljavax/xml/datatype/Duration;");
    private static readonly JMethod hashCode_mid25 = clazz.GetMethod("hashCode", "()I");

    /// <summary>
    /// This is the only constructor. It wraps an existing reference, and every Duration-returning
    /// wrapper call creates its instances this way.
    /// </summary>
    public DurationJNIImpl(JObject other) : base(other)
    {}

    public override global::javax.xml.datatype.Duration add(global::javax.xml.datatype.Duration arg0)
    {
        global::javax.xml.datatype.Duration __result = new global::javax.xml.datatype.DurationJNIImpl(add_mid0.CallObject(this, arg0));
        return __result;
    }

    public override int compare(global::javax.xml.datatype.Duration arg0)
    {
        int __result = compare_mid1.CallInt(this, arg0);
        return __result;
    }

    public override global::java.lang.Number getField(global::javax.xml.datatype.DatatypeConstants.Field arg0)
    {
        // The Java result is declared as java.lang.Number, so it is wrapped in NumberJNIImpl
        // rather than a concrete Number type.
        global::java.lang.Number __result = new global::java.lang.NumberJNIImpl(getField_mid2.CallObject(this, arg0));
        return __result;
    }

    public override bool isSet(global::javax.xml.datatype.DatatypeConstants.Field arg0)
    {
        bool __result = isSet_mid3.CallBoolean(this, arg0);
        return __result;
    }

    public override global::javax.xml.datatype.Duration multiply(global::java.math.BigDecimal arg0)
    {
        global::javax.xml.datatype.Duration __result = new global::javax.xml.datatype.DurationJNIImpl(multiply_mid8.CallObject(this, arg0));
        return __result;
    }

    public override global::javax.xml.datatype.Duration negate()
    {
        global::javax.xml.datatype.Duration __result = new global::javax.xml.datatype.DurationJNIImpl(negate_mid9.CallObject(this));
        return __result;
    }

    public override int getSign()
    {
        int __result = getSign_mid13.CallInt(this);
        return __result;
    }

    public override void addTo(global::java.util.Calendar arg0)
    {
        // Returns nothing; the Calendar argument is passed to Java as is.
        addTo_mid18.CallVoid(this, arg0);
    }

    public override global::javax.xml.datatype.Duration normalizeWith(global::java.util.Calendar arg0)
    {
        // Takes a Calendar and returns a new Duration reference, which is wrapped the same way as
        // for add and negate.
        global::javax.xml.datatype.Duration __result = new global::javax.xml.datatype.DurationJNIImpl(normalizeWith_mid22.CallObject(this, arg0));
        return __result;
    }

    public override int hashCode()
    {
        // The hash comes from the Java object, so two wrappers around the same Java object hash
        // alike.
        int __result = hashCode_mid25.CallInt(this);
        return __result;
    }
}
