/*
 * Binds Java classes from java.text, java.sql, java.security.spec and java.security to C# through
 * Caffeine.Jni. Each wrapper class resolves its Java class by slash-separated name in a static
 * constructor. It then stores one constructor or method handle per wrapped member in static
 * readonly fields, and each C# member forwards to Java through its handle. Object results are
 * rewrapped in C# wrapper types, and arrays are read through JObjectArray or JIntArray and their
 * Elements. Because every lookup runs in the static constructor, the handles exist before any
 * constructor or method of the type can run.
 */
using System;
using Caffeine.Jni;

namespace java.text
{
    /// <summary>
    /// Wraps a Java DateFormatSymbols object, created either by a Java constructor or by wrapping a
    /// reference that getInstance returns.
    /// </summary>
    public class DateFormatSymbols : java.lang.Object, java.io.Serializable, java.lang.Cloneable
    {
        /// <summary>
        /// The class handle is resolved once; every handle lookup below and the JClass property
        /// read it.
        /// </summary>
        static readonly JClass clazz;
        static readonly JConstructor ctor0, ctor1;
        /// <summary>
        /// The numeric suffixes only keep the field names distinct, for example for the two
        /// getInstance overloads; each handle serves exactly one wrapper member below.
        /// </summary>
        static readonly JMethod clone_mid0, getInstance_mid1, getInstance_mid2, getAvailableLocales_mid3, getMonths_mid4, getEras_mid5, getAmPmStrings_mid6, getShortMonths_mid7, getShortWeekdays_mid8, getWeekdays_mid9, setEras_mid10, getLocalPatternChars_mid11, getZoneStrings_mid12, setAmPmStrings_mid13, setLocalPatternChars_mid14, setMonths_mid15, setShortMonths_mid16, setShortWeekdays_mid17, setWeekdays_mid18, setZoneStrings_mid19, equals_mid20, hashCode_mid21;

        static DateFormatSymbols()
        {
            // The class name is given in slash-separated form, the same form that appears inside
            // the descriptors.
            clazz = JClass.ForName("java/text/DateFormatSymbols");
            // The descriptor "()V" selects the no-argument constructor; the Locale form below is
            // looked up separately, so each C# constructor passes its own handle.
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/util/Locale;)V");
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            // Static methods are looked up with GetStaticMethod; the two getInstance overloads
            // share a name and differ only in their descriptors.
            getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/util/Locale;)Ljava/text/DateFormatSymbols;");
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "()Ljava/text/DateFormatSymbols;");
            getAvailableLocales_mid3 = clazz.GetStaticMethod("getAvailableLocales", "()[Ljava/util/Locale;");
            // A descriptor ending in "[Ljava/lang/String;" returns a String array; each of these
            // getters reads its result through JObjectArray.
            getMonths_mid4 = clazz.GetMethod("getMonths", "()[Ljava/lang/String;");
            getEras_mid5 = clazz.GetMethod("getEras", "()[Ljava/lang/String;");
            getAmPmStrings_mid6 = clazz.GetMethod("getAmPmStrings", "()[Ljava/lang/String;");
            getShortMonths_mid7 = clazz.GetMethod("getShortMonths", "()[Ljava/lang/String;");
            getShortWeekdays_mid8 = clazz.GetMethod("getShortWeekdays", "()[Ljava/lang/String;");
            getWeekdays_mid9 = clazz.GetMethod("getWeekdays", "()[Ljava/lang/String;");
            // Setter descriptors such as "([Ljava/lang/String;)V" take one String array and return
            // void, so they are called with CallVoid.
            setEras_mid10 = clazz.GetMethod("setEras", "([Ljava/lang/String;)V");
            getLocalPatternChars_mid11 = clazz.GetMethod("getLocalPatternChars", "()Ljava/lang/String;");
            // The descriptor "[[Ljava/lang/String;" must match the Java signature exactly; a
            // descriptor that differs by one character makes the lookup fail when the static
            // constructor runs, and every later use of the type then throws
            // TypeInitializationException.
            getZoneStrings_mid12 = clazz.GetMethod("getZoneStrings", "()[[Ljava/lang/String;");
            setAmPmStrings_mid13 = clazz.GetMethod("setAmPmStrings", "([Ljava/lang/String;)V");
            setLocalPatternChars_mid14 = clazz.GetMethod("setLocalPatternChars", "(Ljava/lang/String;)V");
            setMonths_mid15 = clazz.GetMethod("setMonths", "([Ljava/lang/String;)V");
            setShortMonths_mid16 = clazz.GetMethod("setShortMonths", "([Ljava/lang/String;)V");
            setShortWeekdays_mid17 = clazz.GetMethod("setShortWeekdays", "([Ljava/lang/String;)V");
            setWeekdays_mid18 = clazz.GetMethod("setWeekdays", "([Ljava/lang/String;)V");
            setZoneStrings_mid19 = clazz.GetMethod("setZoneStrings", "([[Ljava/lang/String;)V");
            equals_mid20 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid21 = clazz.GetMethod("hashCode", "()I");
        }

        /// <summary>
        /// Runs the Java no-argument constructor through ctor0, creating a new Java object.
        /// </summary>
        public DateFormatSymbols() : base(ctor0) { }
        public DateFormatSymbols(java.util.Locale arg0) : base(ctor1, arg0) { }
        /// <summary>
        /// Lets a subclass pass its own constructor handle and arguments through to the base.
        /// </summary>
        protected DateFormatSymbols(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps an existing Java reference instead of creating one; the static factories below
        /// build their results this way.
        /// </summary>
        public DateFormatSymbols(JObject other) : base(other) { }

        /// <summary>
        /// The new modifier hides the inherited static property, so each wrapper exposes its own
        /// class handle.
        /// </summary>
        public static new JClass JClass { get { return clazz; } }

        public virtual java.lang.Object clone()
        {
            // The copy comes back wrapped as a plain java.lang.Object, not as DateFormatSymbols.
            return new java.lang.Object(clone_mid0.CallObject(this));
        }
        public static DateFormatSymbols getInstance(java.util.Locale arg0)
        {
            // Because getInstance is static, null stands where a target object would go; the
            // returned reference goes to the wrapping constructor.
            return new DateFormatSymbols(getInstance_mid1.CallObject(null, arg0));
        }
        public static DateFormatSymbols getInstance()
        {
            return new DateFormatSymbols(getInstance_mid2.CallObject(null));
        }
        public static java.util.Locale[] getAvailableLocales()
        {
            // The returned Java array arrives as an object reference; JObjectArray exposes its
            // contents as Elements, which is cast to the C# array type.
            return (java.util.Locale[])((JArray)new JObjectArray(getAvailableLocales_mid3.CallObject(null))).Elements;
        }
        public virtual java.lang.String[] getMonths()
        {
            return (java.lang.String[])((JArray)new JObjectArray(getMonths_mid4.CallObject(this))).Elements;
        }
        public virtual java.lang.String[] getEras()
        {
            return (java.lang.String[])((JArray)new JObjectArray(getEras_mid5.CallObject(this))).Elements;
        }
        public virtual java.lang.String[] getAmPmStrings()
        {
            return (java.lang.String[])((JArray)new JObjectArray(getAmPmStrings_mid6.CallObject(this))).Elements;
        }
        public virtual java.lang.String[] getShortMonths()
        {
            return (java.lang.String[])((JArray)new JObjectArray(getShortMonths_mid7.CallObject(this))).Elements;
        }
        public virtual java.lang.String[] getShortWeekdays()
        {
            return (java.lang.String[])((JArray)new JObjectArray(getShortWeekdays_mid8.CallObject(this))).Elements;
        }
        public virtual java.lang.String[] getWeekdays()
        {
            return (java.lang.String[])((JArray)new JObjectArray(getWeekdays_mid9.CallObject(this))).Elements;
        }
        public virtual void setEras(java.lang.String[] arg0)
        {
            // The cast to object makes the whole array one argument. A String array converts to
            // object[], so without it C# would use the array as the params list itself and pass
            // each string separately, which no longer fits the one-array descriptor.
            setEras_mid10.CallVoid(this, (object)arg0);
        }
        public virtual java.lang.String getLocalPatternChars()
        {
            return new java.lang.String(getLocalPatternChars_mid11.CallObject(this));
        }
        public virtual java.lang.String[][] getZoneStrings()
        {
            // The two-dimensional result goes through the same JObjectArray path as the
            // one-dimensional getters, with Elements cast to String[][].
            return (java.lang.String[][])((JArray)new JObjectArray(getZoneStrings_mid12.CallObject(this))).Elements;
        }
        public virtual void setAmPmStrings(java.lang.String[] arg0)
        {
            setAmPmStrings_mid13.CallVoid(this, (object)arg0);
        }
        public virtual void setLocalPatternChars(java.lang.String arg0)
        {
            // A single String is not an array, so unlike the array setters it needs no cast to
            // stay one argument.
            setLocalPatternChars_mid14.CallVoid(this, arg0);
        }
        public virtual void setMonths(java.lang.String[] arg0)
        {
            setMonths_mid15.CallVoid(this, (object)arg0);
        }
        public virtual void setShortMonths(java.lang.String[] arg0)
        {
            setShortMonths_mid16.CallVoid(this, (object)arg0);
        }
        public virtual void setShortWeekdays(java.lang.String[] arg0)
        {
            setShortWeekdays_mid17.CallVoid(this, (object)arg0);
        }
        public virtual void setWeekdays(java.lang.String[] arg0)
        {
            setWeekdays_mid18.CallVoid(this, (object)arg0);
        }
        public virtual void setZoneStrings(java.lang.String[][] arg0)
        {
            // A String[][] also converts to object[], so the same cast keeps the outer array as
            // one argument.
            setZoneStrings_mid19.CallVoid(this, (object)arg0);
        }
        public override bool equals(java.lang.Object arg0)
        {
            // The answer comes from Java's equals run on the wrapped object.
            return equals_mid20.CallBoolean(this, arg0);
        }
        public override int hashCode()
        {
            // The hash comes from the Java object, so it stays paired with the Java equals above.
            return hashCode_mid21.CallInt(this);
        }
    }

    /// <summary>
    /// Internal wrapper exposing only a String constructor and two state lookups.
    /// </summary>
    internal class BreakDictionary : java.lang.Object
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JMethod getNextState_mid0, getNextStateFromCharacter_mid1;

        static BreakDictionary()
        {
            clazz = JClass.ForName("java/text/BreakDictionary");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            // "(II)S" takes two ints and returns a Java short, which is why CallShort is used.
            getNextState_mid0 = clazz.GetMethod("getNextState", "(II)S");
            getNextStateFromCharacter_mid1 = clazz.GetMethod("getNextStateFromCharacter", "(II)S");
        }

        public BreakDictionary(java.lang.String arg0) : base(ctor0, arg0) { }
        protected BreakDictionary(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public BreakDictionary(JObject other) : base(other) { }

        public static new JClass JClass { get { return clazz; } }

        /// <summary>
        /// Both ints go to Java unchanged, and the short comes back as a C# short.
        /// </summary>
        public short getNextState(int arg0, int arg1)
        {
            return getNextState_mid0.CallShort(this, arg0, arg1);
        }
        public short getNextStateFromCharacter(int arg0, int arg1)
        {
            return getNextStateFromCharacter_mid1.CallShort(this, arg0, arg1);
        }
    }

    /// <summary>
    /// Wraps a Java Annotation built around any java.lang.Object value.
    /// </summary>
    public class Annotation : java.lang.Object
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JMethod getValue_mid0, toString_mid1;

        static Annotation()
        {
            clazz = JClass.ForName("java/text/Annotation");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Object;)V");
            getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/lang/Object;");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        public Annotation(java.lang.Object arg0) : base(ctor0, arg0) { }
        protected Annotation(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public Annotation(JObject other) : base(other) { }

        public static new JClass JClass { get { return clazz; } }

        public virtual java.lang.Object getValue()
        {
            // The stored value comes back wrapped as java.lang.Object, whatever its Java class.
            return new java.lang.Object(getValue_mid0.CallObject(this));
        }
        public override java.lang.String toString()
        {
            return new java.lang.String(toString_mid1.CallObject(this));
        }
    }
}

namespace java.sql
{
    /// <summary>
    /// No constructor handle is looked up, so an instance either wraps an existing reference or
    /// comes from a subclass passing its own handle.
    /// </summary>
    internal class DriverInfo : java.lang.Object
    {
        static readonly JClass clazz;
        static readonly JMethod equals_mid0, toString_mid1, hashCode_mid2;

        static DriverInfo()
        {
            clazz = JClass.ForName("java/sql/DriverInfo");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
        }

        protected DriverInfo(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public DriverInfo(JObject other) : base(other) { }

        public static new JClass JClass { get { return clazz; } }

        public override bool equals(java.lang.Object arg0)
        {
            // Equality is decided by the Java equals on the wrapped object.
            return equals_mid0.CallBoolean(this, arg0);
        }
        public override java.lang.String toString()
        {
            return new java.lang.String(toString_mid1.CallObject(this));
        }
        public override int hashCode()
        {
            return hashCode_mid2.CallInt(this);
        }
    }

    /// <summary>
    /// The handles are looked up on the java/sql/Driver interface rather than on a concrete class.
    /// With no constructor handle, an instance can only wrap an existing reference to an object of
    /// a class implementing that interface.
    /// </summary>
    public sealed class DriverJNIImpl : java.lang.Object, Driver
    {
        static readonly JClass clazz;
        static readonly JMethod connect_mid0, getMajorVersion_mid1, getMinorVersion_mid2, getPropertyInfo_mid3, acceptsURL_mid4, getParentLogger_mid5, jdbcCompliant_mid6;

        static DriverJNIImpl()
        {
            clazz = JClass.ForName("java/sql/Driver");
            connect_mid0 = clazz.GetMethod("connect", "(Ljava/lang/String;Ljava/util/Properties;)Ljava/sql/Connection;");
            getMajorVersion_mid1 = clazz.GetMethod("getMajorVersion", "()I");
            getMinorVersion_mid2 = clazz.GetMethod("getMinorVersion", "()I");
            getPropertyInfo_mid3 = clazz.GetMethod("getPropertyInfo", "(Ljava/lang/String;Ljava/util/Properties;)[Ljava/sql/DriverPropertyInfo;");
            acceptsURL_mid4 = clazz.GetMethod("acceptsURL", "(Ljava/lang/String;)Z");
            getParentLogger_mid5 = clazz.GetMethod("getParentLogger", "()Ljava/util/logging/Logger;");
            jdbcCompliant_mid6 = clazz.GetMethod("jdbcCompliant", "()Z");
        }

        public DriverJNIImpl(JObject other) : base(other) { }

        public static new JClass JClass { get { return clazz; } }

        public Connection connect(java.lang.String arg0, java.util.Properties arg1)
        {
            // The Java Connection is wrapped in ConnectionJNIImpl, following the same pattern this
            // class uses for Driver.
            return new ConnectionJNIImpl(connect_mid0.CallObject(this, arg0, arg1));
        }
        public int getMajorVersion()
        {
            return getMajorVersion_mid1.CallInt(this);
        }
        public int getMinorVersion()
        {
            return getMinorVersion_mid2.CallInt(this);
        }
        public DriverPropertyInfo[] getPropertyInfo(java.lang.String arg0, java.util.Properties arg1)
        {
            // The Java array of DriverPropertyInfo is read through JObjectArray, and Elements is
            // cast to the C# array type.
            return (DriverPropertyInfo[])((JArray)new JObjectArray(getPropertyInfo_mid3.CallObject(this, arg0, arg1))).Elements;
        }
        public bool acceptsURL(java.lang.String arg0)
        {
            // The URL string is passed to Java, and its boolean result is returned with
            // CallBoolean.
            return acceptsURL_mid4.CallBoolean(this, arg0);
        }
        public java.util.logging.Logger getParentLogger()
        {
            // The Java Logger reference is wrapped in the C# Logger wrapper.
            return new java.util.logging.Logger(getParentLogger_mid5.CallObject(this));
        }
        public bool jdbcCompliant()
        {
            return jdbcCompliant_mid6.CallBoolean(this);
        }
    }

    /// <summary>
    /// Wraps java.sql.Date on top of the java.util.Date wrapper, overriding members so calls use
    /// handles resolved on java.sql.Date.
    /// </summary>
    public class Date : java.util.Date
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0, ctor1;
        static readonly JMethod valueOf_mid0, toString_mid1, getHours_mid2, getMinutes_mid3, getSeconds_mid4, setTime_mid5, setHours_mid6, setMinutes_mid7, setSeconds_mid8;

        static Date()
        {
            clazz = JClass.ForName("java/sql/Date");
            // "(III)V" takes three ints; "(J)V" below takes a single long, which a C# long
            // carries.
            ctor0 = clazz.GetConstructor("(III)V");
            ctor1 = clazz.GetConstructor("(J)V");
            valueOf_mid0 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/sql/Date;");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            getHours_mid2 = clazz.GetMethod("getHours", "()I");
            getMinutes_mid3 = clazz.GetMethod("getMinutes", "()I");
            getSeconds_mid4 = clazz.GetMethod("getSeconds", "()I");
            setTime_mid5 = clazz.GetMethod("setTime", "(J)V");
            setHours_mid6 = clazz.GetMethod("setHours", "(I)V");
            setMinutes_mid7 = clazz.GetMethod("setMinutes", "(I)V");
            setSeconds_mid8 = clazz.GetMethod("setSeconds", "(I)V");
        }

        /// <summary>
        /// The three ints go to Java in order as the (III)V constructor's arguments.
        /// </summary>
        public Date(int arg0, int arg1, int arg2) : base(ctor0, arg0, arg1, arg2) { }
        /// <summary>
        /// The long passes as one argument to the (J)V constructor.
        /// </summary>
        public Date(long arg0) : base(ctor1, arg0) { }
        protected Date(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public Date(JObject other) : base(other) { }

        public static new JClass JClass { get { return clazz; } }

        /// <summary>
        /// Because valueOf is static, null stands where a target would go; the parsed result is
        /// wrapped through the JObject constructor.
        /// </summary>
        public static Date valueOf(java.lang.String arg0)
        {
            return new Date(valueOf_mid0.CallObject(null, arg0));
        }
        public override java.lang.String toString()
        {
            return new java.lang.String(toString_mid1.CallObject(this));
        }
        /// <summary>
        /// This override calls the handle resolved on java/sql/Date, not the base wrapper's, so the
        /// java.sql.Date method is the one invoked.
        /// </summary>
        public override int getHours()
        {
            return getHours_mid2.CallInt(this);
        }
        public override int getMinutes()
        {
            return getMinutes_mid3.CallInt(this);
        }
        public override int getSeconds()
        {
            return getSeconds_mid4.CallInt(this);
        }
        /// <summary>
        /// The long goes to Java unchanged through the "(J)V" handle.
        /// </summary>
        public override void setTime(long arg0)
        {
            setTime_mid5.CallVoid(this, arg0);
        }
        /// <summary>
        /// The int goes to Java through the java.sql.Date handle, in the same way for the minutes
        /// and seconds setters below.
        /// </summary>
        public override void setHours(int arg0)
        {
            setHours_mid6.CallVoid(this, arg0);
        }
        public override void setMinutes(int arg0)
        {
            setMinutes_mid7.CallVoid(this, arg0);
        }
        public override void setSeconds(int arg0)
        {
            setSeconds_mid8.CallVoid(this, arg0);
        }
    }
}

namespace java.security.spec
{
    /// <summary>
    /// Wraps a Java ECFieldF2m and exposes it through the ECField interface.
    /// </summary>
    public class ECFieldF2m : java.lang.Object, ECField
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0, ctor1, ctor2;
        static readonly JMethod getFieldSize_mid0, getM_mid1, getMidTermsOfReductionPolynomial_mid2, getReductionPolynomial_mid3, equals_mid4, hashCode_mid5;

        static ECFieldF2m()
        {
            clazz = JClass.ForName("java/security/spec/ECFieldF2m");
            // "(I[I)V" takes an int and an int array, "(ILjava/math/BigInteger;)V" takes an int
            // and a BigInteger, and "(I)V" takes the int alone.
            ctor0 = clazz.GetConstructor("(I[I)V");
            ctor1 = clazz.GetConstructor("(ILjava/math/BigInteger;)V");
            ctor2 = clazz.GetConstructor("(I)V");
            getFieldSize_mid0 = clazz.GetMethod("getFieldSize", "()I");
            getM_mid1 = clazz.GetMethod("getM", "()I");
            getMidTermsOfReductionPolynomial_mid2 = clazz.GetMethod("getMidTermsOfReductionPolynomial", "()[I");
            getReductionPolynomial_mid3 = clazz.GetMethod("getReductionPolynomial", "()Ljava/math/BigInteger;");
            equals_mid4 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
        }

        /// <summary>
        /// An int[] does not convert to object[], so it passes as one params element with no cast
        /// needed.
        /// </summary>
        public ECFieldF2m(int arg0, int[] arg1) : base(ctor0, arg0, arg1) { }
        public ECFieldF2m(int arg0, java.math.BigInteger arg1) : base(ctor1, arg0, arg1) { }
        public ECFieldF2m(int arg0) : base(ctor2, arg0) { }
        protected ECFieldF2m(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public ECFieldF2m(JObject other) : base(other) { }

        public static new JClass JClass { get { return clazz; } }

        public virtual int getFieldSize()
        {
            return getFieldSize_mid0.CallInt(this);
        }
        public virtual int getM()
        {
            return getM_mid1.CallInt(this);
        }
        public virtual int[] getMidTermsOfReductionPolynomial()
        {
            // The descriptor "()[I" returns primitive ints, so the result is read through
            // JIntArray rather than JObjectArray.
            return (int[])((JArray)new JIntArray(getMidTermsOfReductionPolynomial_mid2.CallObject(this))).Elements;
        }
        public virtual java.math.BigInteger getReductionPolynomial()
        {
            // The Java BigInteger reference is wrapped in the C# BigInteger wrapper.
            return new java.math.BigInteger(getReductionPolynomial_mid3.CallObject(this));
        }
        public override bool equals(java.lang.Object arg0)
        {
            return equals_mid4.CallBoolean(this, arg0);
        }
        public override int hashCode()
        {
            return hashCode_mid5.CallInt(this);
        }
    }
}

namespace java.security
{
    /// <summary>
    /// Sealed wrapper for java.security.Permissions, overriding the PermissionCollection members
    /// with handles resolved on this class.
    /// </summary>
    public sealed class Permissions : PermissionCollection, java.io.Serializable
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JMethod add_mid0, elements_mid1, implies_mid2;

        static Permissions()
        {
            clazz = JClass.ForName("java/security/Permissions");
            ctor0 = clazz.GetConstructor("()V");
            add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
            elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
            implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
        }

        /// <summary>
        /// Creates a new, empty Java Permissions object through the no-argument constructor.
        /// </summary>
        public Permissions() : base(ctor0) { }
        protected Permissions(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public Permissions(JObject other) : base(other) { }

        public static new JClass JClass { get { return clazz; } }

        public override void add(Permission arg0)
        {
            // The permission is handed to the Java add method, so the Java object holds the added
            // entries.
            add_mid0.CallVoid(this, arg0);
        }
        public override java.util.Enumeration elements()
        {
            // The returned Java Enumeration is wrapped in EnumerationJNIImpl, the same pattern
            // DriverJNIImpl follows for Driver.
            return new java.util.EnumerationJNIImpl(elements_mid1.CallObject(this));
        }
        public override bool implies(Permission arg0)
        {
            // The check is decided by the Java implies method against the permissions held in the
            // Java object.
            return implies_mid2.CallBoolean(this, arg0);
        }
    }
}
