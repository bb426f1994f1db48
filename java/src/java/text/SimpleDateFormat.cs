/*
 * Lets C# code create and drive Java's java/text/SimpleDateFormat, which turns dates into text and
 * back using a pattern. The static constructor resolves four constructors and fourteen methods
 * once by descriptor. Each C# constructor hands its arguments to one of those constructors. Each
 * method forwards to its cached handle on this object and wraps any returned reference in a new C#
 * wrapper. The pattern and symbol setters change the Java formatter, so later format and parse
 * calls on the same object use the new settings.
 */
using System;
using Caffeine.Jni;

namespace java.text {
    public class SimpleDateFormat : DateFormat {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JMethod applyPattern_mid0;
        private static readonly JMethod applyLocalizedPattern_mid1;
        private static readonly JMethod toLocalizedPattern_mid2;
        private static readonly JMethod toPattern_mid3;
        private static readonly JMethod set2DigitYearStart_mid4;
        private static readonly JMethod get2DigitYearStart_mid5;
        private static readonly JMethod getDateFormatSymbols_mid6;
        private static readonly JMethod setDateFormatSymbols_mid7;
        private static readonly JMethod equals_mid8;
        private static readonly JMethod hashCode_mid9;
        private static readonly JMethod clone_mid10;
        private static readonly JMethod format_mid11;
        private static readonly JMethod parse_mid12;
        private static readonly JMethod formatToCharacterIterator_mid13;
        static SimpleDateFormat() {
            clazz = JClass.ForName("java/text/SimpleDateFormat");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/text/DateFormatSymbols;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/util/Locale;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
            applyPattern_mid0 = clazz.GetMethod("applyPattern", "(Ljava/lang/String;)V");
            applyLocalizedPattern_mid1 = clazz.GetMethod("applyLocalizedPattern", "(Ljava/lang/String;)V");
            toLocalizedPattern_mid2 = clazz.GetMethod("toLocalizedPattern", "()Ljava/lang/String;");
            toPattern_mid3 = clazz.GetMethod("toPattern", "()Ljava/lang/String;");
            set2DigitYearStart_mid4 = clazz.GetMethod("set2DigitYearStart", "(Ljava/util/Date;)V");
            get2DigitYearStart_mid5 = clazz.GetMethod("get2DigitYearStart", "()Ljava/util/Date;");
            getDateFormatSymbols_mid6 = clazz.GetMethod("getDateFormatSymbols", "()Ljava/text/DateFormatSymbols;");
            setDateFormatSymbols_mid7 = clazz.GetMethod("setDateFormatSymbols", "(Ljava/text/DateFormatSymbols;)V");
            equals_mid8 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid9 = clazz.GetMethod("hashCode", "()I");
            clone_mid10 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            format_mid11 = clazz.GetMethod("format", "(Ljava/util/Date;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
            parse_mid12 = clazz.GetMethod("parse", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/util/Date;");
            formatToCharacterIterator_mid13 = clazz.GetMethod("formatToCharacterIterator", "(Ljava/lang/Object;)Ljava/text/AttributedCharacterIterator;");
        }

        /// <summary>
        /// Uses the given symbols for month names, day names and similar text instead of taking
        /// them from a locale.
        /// </summary>
        public SimpleDateFormat(java.lang.String arg0, DateFormatSymbols arg1) : base(ctor0, new object[]{arg0, arg1}) { }
        public SimpleDateFormat(java.lang.String arg0, java.util.Locale arg1) : base(ctor1, new object[]{arg0, arg1}) { }
        /// <summary>
        /// Takes the pattern with the default locale's symbols.
        /// </summary>
        public SimpleDateFormat(java.lang.String arg0) : base(ctor2, new object[]{arg0}) { }
        /// <summary>
        /// Uses Java's default pattern and symbols for the default locale.
        /// </summary>
        public SimpleDateFormat() : base(ctor3, new object[0]) { }
        /// <summary>
        /// Lets subclasses pass their own constructor handle and arguments.
        /// </summary>
        protected SimpleDateFormat(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps an existing Java formatter reference; no new Java object is made.
        /// </summary>
        public SimpleDateFormat(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Replaces the pattern on the Java formatter. The letters are read in their standard,
        /// non-localized form: for example, "HH:mm" gives "09:05" for five past nine. Java rejects
        /// a malformed pattern.
        /// </summary>
        public virtual void applyPattern(java.lang.String arg0) { JMethod _m0 = applyPattern_mid0; SimpleDateFormat _this = this; var _args = new object[1]; _args[0] = arg0; _m0.CallVoid(_this, _args); }
        /// <summary>
        /// Works like applyPattern, except the pattern letters are read through the localized
        /// pattern characters of the current DateFormatSymbols.
        /// </summary>
        public virtual void applyLocalizedPattern(java.lang.String arg0) { JMethod _m1 = applyLocalizedPattern_mid1; SimpleDateFormat _this = this; var _args = new object[1]; _args[0] = arg0; _m1.CallVoid(_this, _args); }
        /// <summary>
        /// Returns the pattern spelled with localized pattern characters. toPattern returns the
        /// standard form, so the two differ only when the symbols localize the letters.
        /// </summary>
        public virtual java.lang.String toLocalizedPattern() { java.lang.String _res = new java.lang.String(toLocalizedPattern_mid2.CallObject(this)); return _res; }
        public virtual java.lang.String toPattern() { java.lang.String _res = new java.lang.String(toPattern_mid3.CallObject(this)); return _res; }
        /// <summary>
        /// Sets where the 100-year window for two-digit years starts. With a start at the beginning
        /// of 1950, parsing "49" yields 2049 and parsing "50" yields 1950.
        /// </summary>
        public virtual void set2DigitYearStart(java.util.Date arg0) { JMethod _m4 = set2DigitYearStart_mid4; SimpleDateFormat _this = this; var _args = new object[1]; _args[0] = arg0; _m4.CallVoid(_this, _args); }
        public virtual java.util.Date get2DigitYearStart() { java.util.Date _res = new java.util.Date(get2DigitYearStart_mid5.CallObject(this)); return _res; }
        public virtual DateFormatSymbols getDateFormatSymbols() { DateFormatSymbols _res = new DateFormatSymbols(getDateFormatSymbols_mid6.CallObject(this)); return _res; }
        public virtual void setDateFormatSymbols(DateFormatSymbols arg0) { JMethod _m7 = setDateFormatSymbols_mid7; SimpleDateFormat _this = this; var _args = new object[1]; _args[0] = arg0; _m7.CallVoid(_this, _args); }
        /// <summary>
        /// Equality is decided by Java, so two distinct C# wrappers compare equal when their Java
        /// formatters match. This matters because each call in this class yields new wrappers.
        /// </summary>
        public override bool equals(java.lang.Object arg0) { JMethod _m8 = equals_mid8; SimpleDateFormat _this = this; bool _res; var _args = new object[1]; _args[0] = arg0; _res = _m8.CallBoolean(_this, _args); return _res; }
        public override int hashCode() { int _res = hashCode_mid9.CallInt(this); return _res; }
        /// <summary>
        /// Java's copy comes back as a plain java.lang.Object wrapper rather than as a
        /// SimpleDateFormat.
        /// </summary>
        public override java.lang.Object clone() { java.lang.Object _res = new java.lang.Object(clone_mid10.CallObject(this)); return _res; }
        /// <summary>
        /// Arguments go in descriptor order: date, buffer, field position. Java appends the text to
        /// the given buffer, fills the field position with that field's bounds, and returns the
        /// buffer, here inside a new wrapper.
        /// </summary>
        public override java.lang.StringBuffer format(java.util.Date arg0, java.lang.StringBuffer arg1, FieldPosition arg2) { JMethod _m11 = format_mid11; SimpleDateFormat _this = this; java.lang.StringBuffer _res; var _args = new object[3]; _args[0] = arg0; _args[1] = arg1; _args[2] = arg2; _res = new java.lang.StringBuffer(_m11.CallObject(_this, _args)); return _res; }
        /// <summary>
        /// Java starts reading at the ParsePosition's index and moves it past the parsed text. On
        /// failure it records an error index instead and leaves the index unchanged.
        /// </summary>
        public override java.util.Date parse(java.lang.String arg0, ParsePosition arg1) { JMethod _m12 = parse_mid12; SimpleDateFormat _this = this; java.util.Date _res; var _args = new object[2]; _args[0] = arg0; _args[1] = arg1; _res = new java.util.Date(_m12.CallObject(_this, _args)); return _res; }
        /// <summary>
        /// The argument is typed java.lang.Object to match the Java descriptor. The result is
        /// wrapped as AttributedCharacterIteratorJNIImpl.
        /// </summary>
        public override AttributedCharacterIterator formatToCharacterIterator(java.lang.Object arg0) { JMethod _m13 = formatToCharacterIterator_mid13; SimpleDateFormat _this = this; AttributedCharacterIteratorJNIImpl _res; var _args = new object[1]; _args[0] = arg0; _res = new AttributedCharacterIteratorJNIImpl(_m13.CallObject(_this, _args)); return _res; }
    }
}
