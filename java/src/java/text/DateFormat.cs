/*
 * Wraps the Java class java.text.DateFormat and its nested Field class for .NET callers through
 * the Caffeine.Jni bridge. Each type's static constructor looks up its Java class once, then
 * resolves a JMethod handle for each bridged method from its name and JNI type descriptor. Members
 * forward their arguments in an object array to those handles and wrap any returned Java reference
 * in a matching .NET wrapper. DateFormat is abstract, so every static factory returns
 * DateFormatJNIImpl, a sealed subclass that fills in the two abstract methods by calling the same
 * Java methods. C# runs each static constructor before a member of its type is first used, so the
 * shared handles are set before any call.
 */
using Caffeine.Jni;

namespace java.text
{
    /// <summary>
    /// Abstract wrapper around a reference to a Java DateFormat object; its bridged methods reach
    /// Java only through the static handles below.
    /// </summary>
    public abstract class DateFormat : Format
    {
        /// <summary>
        /// Handle for java/text/DateFormat; the static constructor assigns it first because every
        /// method lookup there is made on it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Int field ids numbered 0 to 17. They are static readonly rather than const, so callers
        /// read them at run time instead of copying the values in when they compile.
        /// </summary>
        public static readonly int ERA_FIELD = 0;
        public static readonly int YEAR_FIELD = 1;
        public static readonly int MONTH_FIELD = 2;
        public static readonly int DATE_FIELD = 3;
        public static readonly int HOUR_OF_DAY1_FIELD = 4;
        public static readonly int HOUR_OF_DAY0_FIELD = 5;
        public static readonly int MINUTE_FIELD = 6;
        public static readonly int SECOND_FIELD = 7;
        public static readonly int MILLISECOND_FIELD = 8;
        public static readonly int DAY_OF_WEEK_FIELD = 9;
        public static readonly int DAY_OF_YEAR_FIELD = 10;
        public static readonly int DAY_OF_WEEK_IN_MONTH_FIELD = 11;
        public static readonly int WEEK_OF_YEAR_FIELD = 12;
        public static readonly int WEEK_OF_MONTH_FIELD = 13;
        public static readonly int AM_PM_FIELD = 14;
        public static readonly int HOUR1_FIELD = 15;
        public static readonly int HOUR0_FIELD = 16;
        public static readonly int TIMEZONE_FIELD = 17;
        /// <summary>
        /// Style values for the factory overloads that take ints; DEFAULT holds 2, the same value
        /// as MEDIUM, so either one sends 2 to Java.
        /// </summary>
        public static readonly int FULL = 0;
        public static readonly int LONG = 1;
        public static readonly int MEDIUM = 2;
        public static readonly int SHORT = 3;
        public static readonly int DEFAULT = 2;
        /// <summary>
        /// The number suffix only keeps handles apart; format_mid0, format_mid1 and format_mid26
        /// are three different Java signatures of one method name.
        /// </summary>
        private static readonly JMethod format_mid0;
        private static readonly JMethod format_mid1;
        private static readonly JMethod getInstance_mid2;
        private static readonly JMethod parse_mid3;
        private static readonly JMethod parse_mid4;
        private static readonly JMethod getAvailableLocales_mid5;
        private static readonly JMethod getTimeZone_mid6;
        private static readonly JMethod setTimeZone_mid7;
        private static readonly JMethod getDateTimeInstance_mid8;
        private static readonly JMethod getDateTimeInstance_mid9;
        private static readonly JMethod getDateTimeInstance_mid10;
        private static readonly JMethod setLenient_mid11;
        private static readonly JMethod isLenient_mid12;
        private static readonly JMethod getDateInstance_mid13;
        private static readonly JMethod getDateInstance_mid14;
        private static readonly JMethod getDateInstance_mid15;
        private static readonly JMethod getTimeInstance_mid16;
        private static readonly JMethod getTimeInstance_mid17;
        private static readonly JMethod getTimeInstance_mid18;
        private static readonly JMethod getCalendar_mid19;
        private static readonly JMethod getNumberFormat_mid20;
        private static readonly JMethod setCalendar_mid21;
        private static readonly JMethod setNumberFormat_mid22;
        private static readonly JMethod equals_mid23;
        private static readonly JMethod hashCode_mid24;
        private static readonly JMethod clone_mid25;
        private static readonly JMethod format_mid26;
        private static readonly JMethod parseObject_mid27;

        /// <summary>
        /// Resolves every handle once per process; the instance and static members below depend on
        /// these assignments.
        /// </summary>
        static DateFormat()
        {
            clazz = JClass.ForName("java/text/DateFormat");
            // JNI descriptors list argument types in parentheses, then the return type, so this
            // one takes a Date and returns a String.
            format_mid0 = clazz.GetMethod("format", "(Ljava/util/Date;)Ljava/lang/String;");
            format_mid1 = clazz.GetMethod("format", "(Ljava/util/Date;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
            // Static Java methods are resolved with GetStaticMethod and are later called with a
            // null receiver.
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "()Ljava/text/DateFormat;");
            parse_mid3 = clazz.GetMethod("parse", "(Ljava/lang/String;)Ljava/util/Date;");
            parse_mid4 = clazz.GetMethod("parse", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/util/Date;");
            getAvailableLocales_mid5 = clazz.GetStaticMethod("getAvailableLocales", "()[Ljava/util/Locale;");
            getTimeZone_mid6 = clazz.GetMethod("getTimeZone", "()Ljava/util/TimeZone;");
            setTimeZone_mid7 = clazz.GetMethod("setTimeZone", "(Ljava/util/TimeZone;)V");
            // Descriptor "(IILjava/util/Locale;)" means two ints followed by a Locale, matching
            // the three-argument C# overload below.
            getDateTimeInstance_mid8 = clazz.GetStaticMethod("getDateTimeInstance", "(IILjava/util/Locale;)Ljava/text/DateFormat;");
            getDateTimeInstance_mid9 = clazz.GetStaticMethod("getDateTimeInstance", "(II)Ljava/text/DateFormat;");
            getDateTimeInstance_mid10 = clazz.GetStaticMethod("getDateTimeInstance", "()Ljava/text/DateFormat;");
            setLenient_mid11 = clazz.GetMethod("setLenient", "(Z)V");
            isLenient_mid12 = clazz.GetMethod("isLenient", "()Z");
            getDateInstance_mid13 = clazz.GetStaticMethod("getDateInstance", "(I)Ljava/text/DateFormat;");
            getDateInstance_mid14 = clazz.GetStaticMethod("getDateInstance", "(ILjava/util/Locale;)Ljava/text/DateFormat;");
            getDateInstance_mid15 = clazz.GetStaticMethod("getDateInstance", "()Ljava/text/DateFormat;");
            getTimeInstance_mid16 = clazz.GetStaticMethod("getTimeInstance", "(ILjava/util/Locale;)Ljava/text/DateFormat;");
            getTimeInstance_mid17 = clazz.GetStaticMethod("getTimeInstance", "(I)Ljava/text/DateFormat;");
            getTimeInstance_mid18 = clazz.GetStaticMethod("getTimeInstance", "()Ljava/text/DateFormat;");
            getCalendar_mid19 = clazz.GetMethod("getCalendar", "()Ljava/util/Calendar;");
            getNumberFormat_mid20 = clazz.GetMethod("getNumberFormat", "()Ljava/text/NumberFormat;");
            setCalendar_mid21 = clazz.GetMethod("setCalendar", "(Ljava/util/Calendar;)V");
            setNumberFormat_mid22 = clazz.GetMethod("setNumberFormat", "(Ljava/text/NumberFormat;)V");
            equals_mid23 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid24 = clazz.GetMethod("hashCode", "()I");
            clone_mid25 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            format_mid26 = clazz.GetMethod("format", "(Ljava/lang/Object;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
            parseObject_mid27 = clazz.GetMethod("parseObject", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Object;");
        }

        /// <summary>
        /// For subclasses: hands a Java constructor and its arguments on to Format.
        /// </summary>
        protected DateFormat(JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Wraps an existing Java reference; DateFormatJNIImpl reaches this constructor when the
        /// factories wrap a returned object.
        /// </summary>
        public DateFormat(JObject other) : base(other) {}

        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// Implemented by DateFormatJNIImpl, which calls the Java method resolved by the same
        /// descriptor as format_mid1.
        /// </summary>
        public abstract java.lang.StringBuffer format(java.util.Date arg0, java.lang.StringBuffer arg1, FieldPosition arg2);

        /// <summary>
        /// Implemented by DateFormatJNIImpl through the Java parse(String, ParsePosition)
        /// signature.
        /// </summary>
        public abstract java.util.Date parse(java.lang.String arg0, ParsePosition arg1);

        public java.lang.String format(java.util.Date arg0)
        {
            // The Java call result is wrapped in a new java.lang.String wrapper, not turned into a
            // .NET string.
            return new java.lang.String(format_mid0.CallObject((JObject)this, new object[] { arg0 }));
        }

        public static DateFormat getInstance()
        {
            // The receiver is null because the Java method is static. The result is wrapped in
            // DateFormatJNIImpl because the abstract DateFormat cannot be created.
            return new DateFormatJNIImpl(getInstance_mid2.CallObject((JObject)null, new object[0]));
        }

        public virtual java.util.Date parse(java.lang.String arg0)
        {
            // Java's single-argument parse is called directly; this wrapper does not route through
            // the abstract two-argument overload.
            return new java.util.Date(parse_mid3.CallObject((JObject)this, new object[] { arg0 }));
        }

        public static java.util.Locale[] getAvailableLocales()
        {
            // Wraps the returned Java array so that its Elements can be read.
            JObjectArray array = new JObjectArray(getAvailableLocales_mid5.CallObject((JObject)null, new object[0]));
            // The cast goes through object so the compiler accepts it; at run time Elements must
            // already be a Locale[] or an InvalidCastException is thrown.
            return (java.util.Locale[])(object)((JArray)array).Elements;
        }

        public virtual java.util.TimeZone getTimeZone()
        {
            // TimeZone is wrapped as TimeZoneJNIImpl, the concrete wrapper type used for the
            // returned reference.
            return new java.util.TimeZoneJNIImpl(getTimeZone_mid6.CallObject((JObject)this, new object[0]));
        }

        public virtual void setTimeZone(java.util.TimeZone arg0)
        {
            setTimeZone_mid7.CallVoid((JObject)this, new object[] { arg0 });
        }

        /// <summary>
        /// The first int is the date style and the second the time style; for example,
        /// getDateTimeInstance(SHORT, LONG, locale) sends 3, 1 and the locale.
        /// </summary>
        public static DateFormat getDateTimeInstance(int arg0, int arg1, java.util.Locale arg2)
        {
            return new DateFormatJNIImpl(getDateTimeInstance_mid8.CallObject((JObject)null, new object[] { arg0, arg1, arg2 }));
        }

        public static DateFormat getDateTimeInstance(int arg0, int arg1)
        {
            // Same as the three-argument form but resolved to Java's two-int overload, which
            // supplies its own locale.
            return new DateFormatJNIImpl(getDateTimeInstance_mid9.CallObject((JObject)null, new object[] { arg0, arg1 }));
        }

        public static DateFormat getDateTimeInstance()
        {
            return new DateFormatJNIImpl(getDateTimeInstance_mid10.CallObject((JObject)null, new object[0]));
        }

        public virtual void setLenient(bool arg0)
        {
            // Sets leniency on the Java object, so later parse calls on the same object are
            // affected.
            setLenient_mid11.CallVoid((JObject)this, new object[] { arg0 });
        }

        public virtual bool isLenient()
        {
            // Reads back the flag that setLenient stores on the Java side.
            return isLenient_mid12.CallBoolean((JObject)this, new object[0]);
        }

        public static DateFormat getDateInstance(int arg0)
        {
            // One style int, for example MEDIUM (2); each getDateInstance and getTimeInstance
            // overload maps to a distinct Java overload.
            return new DateFormatJNIImpl(getDateInstance_mid13.CallObject((JObject)null, new object[] { arg0 }));
        }

        public static DateFormat getDateInstance(int arg0, java.util.Locale arg1)
        {
            return new DateFormatJNIImpl(getDateInstance_mid14.CallObject((JObject)null, new object[] { arg0, arg1 }));
        }

        public static DateFormat getDateInstance()
        {
            return new DateFormatJNIImpl(getDateInstance_mid15.CallObject((JObject)null, new object[0]));
        }

        public static DateFormat getTimeInstance(int arg0, java.util.Locale arg1)
        {
            return new DateFormatJNIImpl(getTimeInstance_mid16.CallObject((JObject)null, new object[] { arg0, arg1 }));
        }

        public static DateFormat getTimeInstance(int arg0)
        {
            return new DateFormatJNIImpl(getTimeInstance_mid17.CallObject((JObject)null, new object[] { arg0 }));
        }

        public static DateFormat getTimeInstance()
        {
            return new DateFormatJNIImpl(getTimeInstance_mid18.CallObject((JObject)null, new object[0]));
        }

        public virtual java.util.Calendar getCalendar()
        {
            // The Calendar is wrapped as CalendarJNIImpl; calls on it act on the Java calendar
            // that this object returns.
            return new java.util.CalendarJNIImpl(getCalendar_mid19.CallObject((JObject)this, new object[0]));
        }

        public virtual NumberFormat getNumberFormat()
        {
            // Returns NumberFormatJNIImpl around the Java number formatter.
            return new NumberFormatJNIImpl(getNumberFormat_mid20.CallObject((JObject)this, new object[0]));
        }

        public virtual void setCalendar(java.util.Calendar arg0)
        {
            // Passes the calendar object to Java unchanged in the argument array.
            setCalendar_mid21.CallVoid((JObject)this, new object[] { arg0 });
        }

        public virtual void setNumberFormat(NumberFormat arg0)
        {
            setNumberFormat_mid22.CallVoid((JObject)this, new object[] { arg0 });
        }

        public override bool equals(java.lang.Object arg0)
        {
            // Equality is decided by Java's equals on the wrapped object, not by comparing the
            // .NET wrappers.
            return equals_mid23.CallBoolean((JObject)this, new object[] { arg0 });
        }

        public override int hashCode()
        {
            // The hash comes from Java so that it agrees with the Java-side equals above.
            return hashCode_mid24.CallInt((JObject)this, new object[0]);
        }

        public override java.lang.Object clone()
        {
            // Callers receive a plain java.lang.Object wrapper around the Java copy, not a
            // DateFormat.
            return new java.lang.Object(clone_mid25.CallObject((JObject)this, new object[0]));
        }

        /// <summary>
        /// Sealed, so subclasses cannot change how the general Format entry point reaches Java's
        /// format(Object, StringBuffer, FieldPosition).
        /// </summary>
        public sealed override java.lang.StringBuffer format(java.lang.Object arg0, java.lang.StringBuffer arg1, FieldPosition arg2)
        {
            return new java.lang.StringBuffer(format_mid26.CallObject((JObject)this, new object[] { arg0, arg1, arg2 }));
        }

        public override java.lang.Object parseObject(java.lang.String arg0, ParsePosition arg1)
        {
            // Returns the Java result as a generic java.lang.Object wrapper.
            return new java.lang.Object(parseObject_mid27.CallObject((JObject)this, new object[] { arg0, arg1 }));
        }

        /// <summary>
        /// Wraps Java's DateFormat.Field constants, which identify parts of formatted output.
        /// </summary>
        public class Field : Format.Field
        {
            private static readonly JClass clazz;
            private static readonly JMethod ofCalendarField_mid0;
            private static readonly JMethod getCalendarField_mid1;

            static Field()
            {
                // The "$" in the name is JNI's notation for a nested class.
                clazz = JClass.ForName("java/text/DateFormat$Field");
                ofCalendarField_mid0 = clazz.GetStaticMethod("ofCalendarField", "(I)Ljava/text/DateFormat$Field;");
                getCalendarField_mid1 = clazz.GetMethod("getCalendarField", "()I");
            }

            protected Field(JConstructor ctr, params object[] args) : base(ctr, args) {}

            public Field(JObject other) : base(other) {}

            public static JClass JClass
            {
                get { return clazz; }
            }

            public static DateFormat.Field ofCalendarField(int arg0)
            {
                // Static Java call with a null receiver; the argument is an int calendar field
                // number, and the returned reference is wrapped as Field.
                return new DateFormat.Field(ofCalendarField_mid0.CallObject((JObject)null, new object[] { arg0 }));
            }

            public virtual int getCalendarField()
            {
                // Returns the calendar field number that the wrapped Java constant reports.
                return getCalendarField_mid1.CallInt((JObject)this, new object[0]);
            }
        }
    }

    /// <summary>
    /// Concrete wrapper that the factories return for Java DateFormat references whose exact
    /// subclass is unknown.
    /// </summary>
    public sealed class DateFormatJNIImpl : DateFormat
    {
        private static readonly JClass clazz;
        /// <summary>
        /// Redeclares the base ids with "new", hiding them with identical values so that access
        /// through this type reads the same numbers.
        /// </summary>
        public static readonly new int ERA_FIELD = 0;
        public static readonly new int YEAR_FIELD = 1;
        public static readonly new int MONTH_FIELD = 2;
        public static readonly new int DATE_FIELD = 3;
        public static readonly new int HOUR_OF_DAY1_FIELD = 4;
        public static readonly new int HOUR_OF_DAY0_FIELD = 5;
        public static readonly new int MINUTE_FIELD = 6;
        public static readonly new int SECOND_FIELD = 7;
        public static readonly new int MILLISECOND_FIELD = 8;
        public static readonly new int DAY_OF_WEEK_FIELD = 9;
        public static readonly new int DAY_OF_YEAR_FIELD = 10;
        public static readonly new int DAY_OF_WEEK_IN_MONTH_FIELD = 11;
        public static readonly new int WEEK_OF_YEAR_FIELD = 12;
        public static readonly new int WEEK_OF_MONTH_FIELD = 13;
        public static readonly new int AM_PM_FIELD = 14;
        public static readonly new int HOUR1_FIELD = 15;
        public static readonly new int HOUR0_FIELD = 16;
        public static readonly new int TIMEZONE_FIELD = 17;
        public static readonly new int FULL = 0;
        public static readonly new int LONG = 1;
        public static readonly new int MEDIUM = 2;
        public static readonly new int SHORT = 3;
        public static readonly new int DEFAULT = 2;
        /// <summary>
        /// Its own handles are needed because the base class keeps format_mid1 and parse_mid4
        /// private.
        /// </summary>
        private static readonly JMethod format_mid1;
        private static readonly JMethod parse_mid4;

        static DateFormatJNIImpl()
        {
            // Resolves against java/text/DateFormat itself, so both handles carry the same
            // signatures as the base's private ones.
            clazz = JClass.ForName("java/text/DateFormat");
            format_mid1 = clazz.GetMethod("format", "(Ljava/util/Date;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
            parse_mid4 = clazz.GetMethod("parse", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/util/Date;");
        }

        public DateFormatJNIImpl(JObject other) : base(other) {}

        public override java.lang.StringBuffer format(java.util.Date arg0, java.lang.StringBuffer arg1, FieldPosition arg2)
        {
            // Sends the date, buffer and position to Java, and wraps the buffer reference that
            // comes back in a new StringBuffer wrapper.
            return new java.lang.StringBuffer(format_mid1.CallObject((JObject)this, new object[] { arg0, arg1, arg2 }));
        }

        public override java.util.Date parse(java.lang.String arg0, ParsePosition arg1)
        {
            // Sends the text and ParsePosition to Java, then wraps the returned reference in a
            // Date wrapper.
            return new java.util.Date(parse_mid4.CallObject((JObject)this, new object[] { arg0, arg1 }));
        }
    }
}
