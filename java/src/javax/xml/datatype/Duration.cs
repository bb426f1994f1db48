/*
 * Mirrors the abstract Java class javax.xml.datatype.Duration for C#. Members that are abstract in
 * C# have no body here and are forwarded by DurationJNIImpl. The others forward straight to Java
 * through method IDs resolved once at type initialization. Any call that returns a Duration wraps
 * the reference in a new DurationJNIImpl, so arithmetic such as add, multiply and subtract yields
 * a fresh wrapper around the returned reference, and the receiver's C# wrapper is left untouched.
 */
using Caffeine.Jni;

namespace javax.xml.datatype;

public abstract class Duration : java.lang.Object
{
    private static readonly JClass clazz = JClass.ForName("javax/xml/datatype/Duration");
    private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
    private static readonly JMethod add_mid0 = clazz.GetMethod("add", "(Ljavax/xml/datatype/Duration;)Ljavax/xml/datatype/Duration;");
    private static readonly JMethod compare_mid1 = clazz.GetMethod("compare", "(Ljavax/xml/datatype/Duration;)I");
    /// <summary>
    /// DatatypeConstants$Field is a nested Java class, and getField and isSet each take one.
    /// getField returns a java.lang.Number, while isSet returns boolean.
    /// </summary>
    private static readonly JMethod getField_mid2 = clazz.GetMethod("getField", "(Ljavax/xml/datatype/DatatypeConstants$Field;)Ljava/lang/Number;");
    private static readonly JMethod isSet_mid3 = clazz.GetMethod("isSet", "(Ljavax/xml/datatype/DatatypeConstants$Field;)Z");
    private static readonly JMethod getHours_mid4 = clazz.GetMethod("getHours", "()I");
    private static readonly JMethod getMinutes_mid5 = clazz.GetMethod("getMinutes", "()I");
    private static readonly JMethod getSeconds_mid6 = clazz.GetMethod("getSeconds", "()I");
    /// <summary>
    /// The two multiply overloads differ by argument: this one takes a Java int (I), and the next
    /// takes a BigDecimal. Only the int form has a body here; the BigDecimal form is abstract and
    /// left to DurationJNIImpl.
    /// </summary>
    private static readonly JMethod multiply_mid7 = clazz.GetMethod("multiply", "(I)Ljavax/xml/datatype/Duration;");
    private static readonly JMethod multiply_mid8 = clazz.GetMethod("multiply", "(Ljava/math/BigDecimal;)Ljavax/xml/datatype/Duration;");
    private static readonly JMethod negate_mid9 = clazz.GetMethod("negate", "()Ljavax/xml/datatype/Duration;");
    private static readonly JMethod subtract_mid10 = clazz.GetMethod("subtract", "(Ljavax/xml/datatype/Duration;)Ljavax/xml/datatype/Duration;");
    /// <summary>
    /// getTimeInMillis and addTo each come in Date and Calendar forms with separate method IDs. The
    /// C# overload, chosen by argument type, decides which Java method runs.
    /// </summary>
    private static readonly JMethod getTimeInMillis_mid11 = clazz.GetMethod("getTimeInMillis", "(Ljava/util/Date;)J");
    private static readonly JMethod getTimeInMillis_mid12 = clazz.GetMethod("getTimeInMillis", "(Ljava/util/Calendar;)J");
    private static readonly JMethod getSign_mid13 = clazz.GetMethod("getSign", "()I");
    private static readonly JMethod getDays_mid14 = clazz.GetMethod("getDays", "()I");
    private static readonly JMethod getMonths_mid15 = clazz.GetMethod("getMonths", "()I");
    private static readonly JMethod getYears_mid16 = clazz.GetMethod("getYears", "()I");
    private static readonly JMethod addTo_mid17 = clazz.GetMethod("addTo", "(Ljava/util/Date;)V");
    private static readonly JMethod addTo_mid18 = clazz.GetMethod("addTo", "(Ljava/util/Calendar;)V");
    private static readonly JMethod getXMLSchemaType_mid19 = clazz.GetMethod("getXMLSchemaType", "()Ljavax/xml/namespace/QName;");
    private static readonly JMethod isLongerThan_mid20 = clazz.GetMethod("isLongerThan", "(Ljavax/xml/datatype/Duration;)Z");
    private static readonly JMethod isShorterThan_mid21 = clazz.GetMethod("isShorterThan", "(Ljavax/xml/datatype/Duration;)Z");
    private static readonly JMethod normalizeWith_mid22 = clazz.GetMethod("normalizeWith", "(Ljava/util/Calendar;)Ljavax/xml/datatype/Duration;");
    private static readonly JMethod equals_mid23 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
    private static readonly JMethod toString_mid24 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    private static readonly JMethod hashCode_mid25 = clazz.GetMethod("hashCode", "()I");

    public Duration() : base(ctor0)
    {}

    /// <summary>
    /// Lets a subclass pass its own constructor ID and arguments up the chain.
    /// </summary>
    protected Duration(JConstructor ctr, params object[] args) : base(ctr, args)
    {}

    /// <summary>
    /// Wraps an existing Java Duration reference; DurationJNIImpl builds its only constructor on
    /// this one.
    /// </summary>
    public Duration(JObject other) : base(other)
    {}

    public static JClass JClass => clazz;

    /// <summary>
    /// Abstract here; DurationJNIImpl forwards it to Java and wraps the result.
    /// </summary>
    public abstract Duration add(global::javax.xml.datatype.Duration arg0);

    public abstract int compare(global::javax.xml.datatype.Duration arg0);

    public abstract global::java.lang.Number getField(global::javax.xml.datatype.DatatypeConstants.Field arg0);

    public abstract bool isSet(global::javax.xml.datatype.DatatypeConstants.Field arg0);

    public virtual int getHours()
    {
        int __result = getHours_mid4.CallInt(this);
        return __result;
    }

    public virtual int getMinutes()
    {
        int __result = getMinutes_mid5.CallInt(this);
        return __result;
    }

    public virtual int getSeconds()
    {
        int __result = getSeconds_mid6.CallInt(this);
        return __result;
    }

    public virtual global::javax.xml.datatype.Duration multiply(int arg0)
    {
        // The returned reference is wrapped in DurationJNIImpl because Duration itself is abstract
        // in C# and cannot be instantiated.
        global::javax.xml.datatype.Duration __result = new global::javax.xml.datatype.DurationJNIImpl(multiply_mid7.CallObject(this, arg0));
        return __result;
    }

    public abstract global::javax.xml.datatype.Duration multiply(global::java.math.BigDecimal arg0);

    public abstract global::javax.xml.datatype.Duration negate();

    public virtual global::javax.xml.datatype.Duration subtract(global::javax.xml.datatype.Duration arg0)
    {
        global::javax.xml.datatype.Duration __result = new global::javax.xml.datatype.DurationJNIImpl(subtract_mid10.CallObject(this, arg0));
        return __result;
    }

    /// <summary>
    /// The J return code means the millisecond count comes back as a Java long through CallLong.
    /// </summary>
    public virtual long getTimeInMillis(global::java.util.Date arg0)
    {
        long __result = getTimeInMillis_mid11.CallLong(this, arg0);
        return __result;
    }

    public virtual long getTimeInMillis(global::java.util.Calendar arg0)
    {
        long __result = getTimeInMillis_mid12.CallLong(this, arg0);
        return __result;
    }

    public abstract int getSign();

    public virtual int getDays()
    {
        int __result = getDays_mid14.CallInt(this);
        return __result;
    }

    public virtual int getMonths()
    {
        int __result = getMonths_mid15.CallInt(this);
        return __result;
    }

    public virtual int getYears()
    {
        int __result = getYears_mid16.CallInt(this);
        return __result;
    }

    /// <summary>
    /// The descriptor ends in V, so CallVoid is used and nothing is returned. Only the Date form
    /// has a body here; the Calendar form is abstract.
    /// </summary>
    public virtual void addTo(global::java.util.Date arg0)
    {
        addTo_mid17.CallVoid(this, arg0);
    }

    public abstract void addTo(global::java.util.Calendar arg0);

    public virtual bool isLongerThan(global::javax.xml.datatype.Duration arg0)
    {
        bool __result = isLongerThan_mid20.CallBoolean(this, arg0);
        return __result;
    }

    public virtual bool isShorterThan(global::javax.xml.datatype.Duration arg0)
    {
        bool __result = isShorterThan_mid21.CallBoolean(this, arg0);
        return __result;
    }

    public abstract global::javax.xml.datatype.Duration normalizeWith(global::java.util.Calendar arg0);

    /// <summary>
    /// Equality is decided by the Java equals of the wrapped object, not by C# reference
    /// comparison.
    /// </summary>
    public override bool equals(global::java.lang.Object arg0)
    {
        bool __result = equals_mid23.CallBoolean(this, arg0);
        return __result;
    }

    public override global::java.lang.String toString()
    {
        global::java.lang.String __result = new global::java.lang.String(toString_mid24.CallObject(this));
        return __result;
    }

    /// <summary>
    /// Redeclared abstract over the inherited hashCode, so every concrete subclass must supply one.
    /// DurationJNIImpl forwards it to the Java hashCode.
    /// </summary>
    public abstract override int hashCode();
}
