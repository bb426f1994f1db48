/*
 * Gives C# code the Java NumberFormat API through JNI. Static field initializers look up the Java
 * class and a handle for each member once, by name and type descriptor. Instance wrappers call the
 * handles on thisJO, and static ones pass null. Members that Java declares abstract stay abstract
 * here, so subclasses such as ChoiceFormat must supply their own forwarding. The static factory
 * methods wrap every Java instance they return in NumberFormatJNIImpl, whatever the Java object's
 * actual class.
 */
using Caffeine.Jni;

namespace java.text
{
    public abstract class NumberFormat : Format
    {
        /// <summary>
        /// Must stay above the handle fields, because their initializers read it in textual order.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/text/NumberFormat");

        /// <summary>
        /// In a descriptor, J stands for long and D for double, which is how the format overloads
        /// are told apart.
        /// </summary>
        private static readonly JMethod format_mid0 = clazz.GetMethod("format", "(JLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
        private static readonly JMethod format_mid1 = clazz.GetMethod("format", "(D)Ljava/lang/String;");
        private static readonly JMethod format_mid2 = clazz.GetMethod("format", "(J)Ljava/lang/String;");
        private static readonly JMethod format_mid3 = clazz.GetMethod("format", "(DLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
        /// <summary>
        /// JNI keeps separate IDs for static and instance methods, so the factory methods are
        /// looked up with GetStaticMethod and the others with GetMethod.
        /// </summary>
        private static readonly JMethod getInstance_mid4 = clazz.GetStaticMethod("getInstance", "(Ljava/util/Locale;)Ljava/text/NumberFormat;");
        private static readonly JMethod getInstance_mid5 = clazz.GetStaticMethod("getInstance", "()Ljava/text/NumberFormat;");
        private static readonly JMethod parse_mid6 = clazz.GetMethod("parse", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Number;");
        private static readonly JMethod parse_mid7 = clazz.GetMethod("parse", "(Ljava/lang/String;)Ljava/lang/Number;");
        private static readonly JMethod getAvailableLocales_mid8 = clazz.GetStaticMethod("getAvailableLocales", "()[Ljava/util/Locale;");
        private static readonly JMethod getRoundingMode_mid9 = clazz.GetMethod("getRoundingMode", "()Ljava/math/RoundingMode;");
        private static readonly JMethod getCurrency_mid10 = clazz.GetMethod("getCurrency", "()Ljava/util/Currency;");
        private static readonly JMethod setCurrency_mid11 = clazz.GetMethod("setCurrency", "(Ljava/util/Currency;)V");
        private static readonly JMethod getMaximumFractionDigits_mid12 = clazz.GetMethod("getMaximumFractionDigits", "()I");
        private static readonly JMethod getMaximumIntegerDigits_mid13 = clazz.GetMethod("getMaximumIntegerDigits", "()I");
        private static readonly JMethod getMinimumFractionDigits_mid14 = clazz.GetMethod("getMinimumFractionDigits", "()I");
        private static readonly JMethod getMinimumIntegerDigits_mid15 = clazz.GetMethod("getMinimumIntegerDigits", "()I");
        private static readonly JMethod isGroupingUsed_mid16 = clazz.GetMethod("isGroupingUsed", "()Z");
        private static readonly JMethod isParseIntegerOnly_mid17 = clazz.GetMethod("isParseIntegerOnly", "()Z");
        private static readonly JMethod setGroupingUsed_mid18 = clazz.GetMethod("setGroupingUsed", "(Z)V");
        private static readonly JMethod setMaximumFractionDigits_mid19 = clazz.GetMethod("setMaximumFractionDigits", "(I)V");
        private static readonly JMethod setMaximumIntegerDigits_mid20 = clazz.GetMethod("setMaximumIntegerDigits", "(I)V");
        private static readonly JMethod setMinimumFractionDigits_mid21 = clazz.GetMethod("setMinimumFractionDigits", "(I)V");
        private static readonly JMethod setMinimumIntegerDigits_mid22 = clazz.GetMethod("setMinimumIntegerDigits", "(I)V");
        private static readonly JMethod setRoundingMode_mid23 = clazz.GetMethod("setRoundingMode", "(Ljava/math/RoundingMode;)V");
        private static readonly JMethod getCurrencyInstance_mid24 = clazz.GetStaticMethod("getCurrencyInstance", "()Ljava/text/NumberFormat;");
        private static readonly JMethod getCurrencyInstance_mid25 = clazz.GetStaticMethod("getCurrencyInstance", "(Ljava/util/Locale;)Ljava/text/NumberFormat;");
        private static readonly JMethod getIntegerInstance_mid26 = clazz.GetStaticMethod("getIntegerInstance", "(Ljava/util/Locale;)Ljava/text/NumberFormat;");
        private static readonly JMethod getIntegerInstance_mid27 = clazz.GetStaticMethod("getIntegerInstance", "()Ljava/text/NumberFormat;");
        private static readonly JMethod getNumberInstance_mid28 = clazz.GetStaticMethod("getNumberInstance", "(Ljava/util/Locale;)Ljava/text/NumberFormat;");
        private static readonly JMethod getNumberInstance_mid29 = clazz.GetStaticMethod("getNumberInstance", "()Ljava/text/NumberFormat;");
        private static readonly JMethod getPercentInstance_mid30 = clazz.GetStaticMethod("getPercentInstance", "()Ljava/text/NumberFormat;");
        private static readonly JMethod getPercentInstance_mid31 = clazz.GetStaticMethod("getPercentInstance", "(Ljava/util/Locale;)Ljava/text/NumberFormat;");
        private static readonly JMethod setParseIntegerOnly_mid32 = clazz.GetMethod("setParseIntegerOnly", "(Z)V");
        private static readonly JMethod equals_mid33 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        private static readonly JMethod hashCode_mid34 = clazz.GetMethod("hashCode", "()I");
        private static readonly JMethod clone_mid35 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        private static readonly JMethod format_mid36 = clazz.GetMethod("format", "(Ljava/lang/Object;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
        private static readonly JMethod parseObject_mid37 = clazz.GetMethod("parseObject", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Object;");
        /// <summary>
        /// These match Java's alignment constants for FieldPosition. Being static readonly and not
        /// const, they are read at run time rather than compiled into callers.
        /// </summary>
        public static readonly int INTEGER_FIELD = 0;
        public static readonly int FRACTION_FIELD = 1;

        /// <summary>
        /// Proxy for the nested Java class NumberFormat$Field; JNI names nested classes with $.
        /// Inside this class, its own clazz field hides the outer one.
        /// </summary>
        public class Field : Format.Field
        {
            private static readonly JClass clazz = JClass.ForName("java/text/NumberFormat$Field");
            protected Field(JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }
            public Field(JObject other) : base(other)
            {
            }
            public static JClass JClass => clazz;
        }
        /// <summary>
        /// Lets subclasses pass their own constructor handle and arguments to the base class.
        /// </summary>
        protected NumberFormat(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        /// <summary>
        /// Wraps an existing Java reference instead of creating a new Java object.
        /// </summary>
        public NumberFormat(JObject other) : base(other)
        {
        }
        /// <summary>
        /// Abstract here because the Java method is abstract. A subclass must forward the call to
        /// its own Java handle.
        /// </summary>
        public abstract java.lang.StringBuffer format(long arg0, java.lang.StringBuffer arg1, java.text.FieldPosition arg2);
        /// <summary>
        /// Hides the base class's JClass, so this type reports java/text/NumberFormat.
        /// </summary>
        public new static JClass JClass => clazz;
        /// <summary>
        /// Convenience overload: Java returns a String directly, so no StringBuffer or
        /// FieldPosition is needed, and the result is wrapped in a new String proxy.
        /// </summary>
        public java.lang.String format(double arg0)
        {
            var __jni_value_conv = new java.lang.String(format_mid1.CallObject(thisJO, arg0));
            return __jni_value_conv;
        }

        public java.lang.String format(long arg0)
        {
            var __jni_value_conv = new java.lang.String(format_mid2.CallObject(thisJO, arg0));
            return __jni_value_conv;
        }

        public abstract java.lang.StringBuffer format(double arg0, java.lang.StringBuffer arg1, java.text.FieldPosition arg2);
        /// <summary>
        /// The returned reference is wrapped in NumberFormatJNIImpl, because this class is
        /// abstract. The C# object is therefore never a ChoiceFormat or other subclass proxy, even
        /// when the Java object is one.
        /// </summary>
        public static java.text.NumberFormat getInstance(java.util.Locale arg0)
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getInstance_mid4.CallObject(null, arg0));
            return __jni_value_conv;
        }

        /// <summary>
        /// Without a Locale argument, Java uses the JVM's default formatting locale.
        /// </summary>
        public static java.text.NumberFormat getInstance()
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getInstance_mid5.CallObject(null));
            return __jni_value_conv;
        }

        /// <summary>
        /// Abstract, like the Java method. The ParsePosition sets where parsing starts and shows
        /// how far it got.
        /// </summary>
        public abstract java.lang.Number parse(java.lang.String arg0, java.text.ParsePosition arg1);
        /// <summary>
        /// Parses from the start of the text and wraps the Java Number in the concrete
        /// NumberJNIImpl proxy.
        /// </summary>
        public virtual java.lang.Number parse(java.lang.String arg0)
        {
            var __jni_value_conv = new java.lang.NumberJNIImpl(parse_mid7.CallObject(thisJO, arg0));
            return __jni_value_conv;
        }

        /// <summary>
        /// The Java Locale array is wrapped, and its Elements are cast by way of object, so the
        /// type check happens at run time.
        /// </summary>
        public static java.util.Locale[] getAvailableLocales()
        {
            var __jni_value_array = new JObjectArray(getAvailableLocales_mid8.CallObject(null));
            return (java.util.Locale[])(object)__jni_value_array.Elements;
        }

        /// <summary>
        /// The Java enum constant is wrapped in a new RoundingMode proxy on each call.
        /// </summary>
        public virtual java.math.RoundingMode getRoundingMode()
        {
            var __jni_value_conv = new java.math.RoundingMode(getRoundingMode_mid9.CallObject(thisJO));
            return __jni_value_conv;
        }

        public virtual java.util.Currency getCurrency()
        {
            var __jni_value_conv = new java.util.Currency(getCurrency_mid10.CallObject(thisJO));
            return __jni_value_conv;
        }

        public virtual void setCurrency(java.util.Currency arg0)
        {
            setCurrency_mid11.CallVoid(thisJO, arg0);
        }

        /// <summary>
        /// The digit limits interact on the Java side: setting a minimum above the maximum also
        /// raises the maximum, and lowering a maximum below the minimum also lowers the minimum.
        /// </summary>
        public virtual int getMaximumFractionDigits()
        {
            var __jni_value = getMaximumFractionDigits_mid12.CallInt(thisJO);
            return __jni_value;
        }

        public virtual int getMaximumIntegerDigits()
        {
            var __jni_value = getMaximumIntegerDigits_mid13.CallInt(thisJO);
            return __jni_value;
        }

        public virtual int getMinimumFractionDigits()
        {
            var __jni_value = getMinimumFractionDigits_mid14.CallInt(thisJO);
            return __jni_value;
        }

        public virtual int getMinimumIntegerDigits()
        {
            var __jni_value = getMinimumIntegerDigits_mid15.CallInt(thisJO);
            return __jni_value;
        }

        /// <summary>
        /// With grouping on, 1234567 formats as "1,234,567" in a US English locale.
        /// </summary>
        public virtual bool isGroupingUsed()
        {
            var __jni_value = isGroupingUsed_mid16.CallBoolean(thisJO);
            return __jni_value;
        }

        /// <summary>
        /// When true, parse("3.75") stops at the decimal point and returns 3.
        /// </summary>
        public virtual bool isParseIntegerOnly()
        {
            var __jni_value = isParseIntegerOnly_mid17.CallBoolean(thisJO);
            return __jni_value;
        }

        public virtual void setGroupingUsed(bool arg0)
        {
            setGroupingUsed_mid18.CallVoid(thisJO, arg0);
        }

        /// <summary>
        /// After setMaximumFractionDigits(2), format(3.14159) gives "3.14" under the default
        /// HALF_EVEN rounding.
        /// </summary>
        public virtual void setMaximumFractionDigits(int arg0)
        {
            setMaximumFractionDigits_mid19.CallVoid(thisJO, arg0);
        }

        public virtual void setMaximumIntegerDigits(int arg0)
        {
            setMaximumIntegerDigits_mid20.CallVoid(thisJO, arg0);
        }

        public virtual void setMinimumFractionDigits(int arg0)
        {
            setMinimumFractionDigits_mid21.CallVoid(thisJO, arg0);
        }

        public virtual void setMinimumIntegerDigits(int arg0)
        {
            setMinimumIntegerDigits_mid22.CallVoid(thisJO, arg0);
        }

        /// <summary>
        /// With zero fraction digits, HALF_UP formats 2.5 as "3", while the default HALF_EVEN gives
        /// "2".
        /// </summary>
        public virtual void setRoundingMode(java.math.RoundingMode arg0)
        {
            setRoundingMode_mid23.CallVoid(thisJO, arg0);
        }

        /// <summary>
        /// Returns a formatter that adds the default locale's currency symbol and uses that
        /// currency's number of fraction digits.
        /// </summary>
        public static java.text.NumberFormat getCurrencyInstance()
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getCurrencyInstance_mid24.CallObject(null));
            return __jni_value_conv;
        }

        public static java.text.NumberFormat getCurrencyInstance(java.util.Locale arg0)
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getCurrencyInstance_mid25.CallObject(null, arg0));
            return __jni_value_conv;
        }

        /// <summary>
        /// An integer instance shows no fraction digits and rounds with HALF_EVEN, so 2.5 formats
        /// as "2" and 3.5 as "4".
        /// </summary>
        public static java.text.NumberFormat getIntegerInstance(java.util.Locale arg0)
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getIntegerInstance_mid26.CallObject(null, arg0));
            return __jni_value_conv;
        }

        public static java.text.NumberFormat getIntegerInstance()
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getIntegerInstance_mid27.CallObject(null));
            return __jni_value_conv;
        }

        public static java.text.NumberFormat getNumberInstance(java.util.Locale arg0)
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getNumberInstance_mid28.CallObject(null, arg0));
            return __jni_value_conv;
        }

        public static java.text.NumberFormat getNumberInstance()
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getNumberInstance_mid29.CallObject(null));
            return __jni_value_conv;
        }

        /// <summary>
        /// A percent instance multiplies by 100, so 0.25 formats as "25%" in a US English locale.
        /// </summary>
        public static java.text.NumberFormat getPercentInstance()
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getPercentInstance_mid30.CallObject(null));
            return __jni_value_conv;
        }

        public static java.text.NumberFormat getPercentInstance(java.util.Locale arg0)
        {
            var __jni_value_conv = new java.text.NumberFormatJNIImpl(getPercentInstance_mid31.CallObject(null, arg0));
            return __jni_value_conv;
        }

        /// <summary>
        /// The setting also affects parseObject, which calls parse on the Java side.
        /// </summary>
        public virtual void setParseIntegerOnly(bool arg0)
        {
            setParseIntegerOnly_mid32.CallVoid(thisJO, arg0);
        }

        /// <summary>
        /// Equality is decided by the Java object's settings, not by whether the two C# proxies are
        /// the same reference.
        /// </summary>
        public override bool equals(java.lang.Object arg0)
        {
            var __jni_value = equals_mid33.CallBoolean(thisJO, arg0);
            return __jni_value;
        }

        /// <summary>
        /// Computed on the Java side, so it agrees with the Java equals above.
        /// </summary>
        public override int hashCode()
        {
            var __jni_value = hashCode_mid34.CallInt(thisJO);
            return __jni_value;
        }

        /// <summary>
        /// The Java copy comes back wrapped as a plain java.lang.Object, not as a NumberFormat
        /// proxy.
        /// </summary>
        public override java.lang.Object clone()
        {
            var __jni_value_conv = new java.lang.Object(clone_mid35.CallObject(thisJO));
            return __jni_value_conv;
        }

        /// <summary>
        /// On the Java side, any Number, such as Long or BigDecimal, is accepted; any other
        /// argument raises IllegalArgumentException.
        /// </summary>
        public override java.lang.StringBuffer format(java.lang.Object arg0, java.lang.StringBuffer arg1, java.text.FieldPosition arg2)
        {
            var __jni_value_conv = new java.lang.StringBuffer(format_mid36.CallObject(thisJO, arg0, arg1, arg2));
            return __jni_value_conv;
        }

        /// <summary>
        /// Sealed, so subclasses such as ChoiceFormat change parsing through parse, not
        /// parseObject.
        /// </summary>
        public sealed override java.lang.Object parseObject(java.lang.String arg0, java.text.ParsePosition arg1)
        {
            var __jni_value_conv = new java.lang.Object(parseObject_mid37.CallObject(thisJO, arg0, arg1));
            return __jni_value_conv;
        }
    }
}
