/*
 * Exposes a Java DecimalFormatSymbols object to C# by forwarding each member to Java through
 * cached handles. The static constructor looks up the Java class once and resolves one constructor
 * or method handle per member, keyed by name and JNI type descriptor. Each instance wraps a Java
 * object, and every public method passes this as the call target, or a null target for the static
 * methods. Object results come back as raw references and are wrapped in new C# proxies, while
 * char, bool and int results are returned directly. C# runs the static constructor before first
 * use of the class, so every handle is set before any method reads it.
 */
using System;
using Caffeine.Jni;

namespace java.text
{
    public class DecimalFormatSymbols : java.lang.Object, java.lang.Cloneable, java.io.Serializable
    {
        /// <summary>
        /// Gives other code the resolved class handle, so it can look up further members or refer
        /// to the class without resolving it again.
        /// </summary>
        public static JClass JClass
        {
            get { return clazz;}
        }

        private static readonly JClass clazz;
        static DecimalFormatSymbols()
        {
            clazz = JClass.ForName("java/text/DecimalFormatSymbols");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/util/Locale;)V");
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            // The two getInstance overloads differ only in their descriptors, so each needs its
            // own handle, and a wrong descriptor would bind the wrong overload or none.
            getInstance_mid1 = clazz.GetStaticMethod("getInstance", "()Ljava/text/DecimalFormatSymbols;");
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/util/Locale;)Ljava/text/DecimalFormatSymbols;");
            getAvailableLocales_mid3 = clazz.GetStaticMethod("getAvailableLocales", "()[Ljava/util/Locale;");
            getCurrency_mid4 = clazz.GetMethod("getCurrency", "()Ljava/util/Currency;");
            getCurrencySymbol_mid5 = clazz.GetMethod("getCurrencySymbol", "()Ljava/lang/String;");
            getDecimalSeparator_mid6 = clazz.GetMethod("getDecimalSeparator", "()C");
            getDigit_mid7 = clazz.GetMethod("getDigit", "()C");
            getExponentSeparator_mid8 = clazz.GetMethod("getExponentSeparator", "()Ljava/lang/String;");
            getGroupingSeparator_mid9 = clazz.GetMethod("getGroupingSeparator", "()C");
            getInfinity_mid10 = clazz.GetMethod("getInfinity", "()Ljava/lang/String;");
            getInternationalCurrencySymbol_mid11 = clazz.GetMethod("getInternationalCurrencySymbol", "()Ljava/lang/String;");
            getMinusSign_mid12 = clazz.GetMethod("getMinusSign", "()C");
            getMonetaryDecimalSeparator_mid13 = clazz.GetMethod("getMonetaryDecimalSeparator", "()C");
            getNaN_mid14 = clazz.GetMethod("getNaN", "()Ljava/lang/String;");
            getPatternSeparator_mid15 = clazz.GetMethod("getPatternSeparator", "()C");
            getPerMill_mid16 = clazz.GetMethod("getPerMill", "()C");
            getPercent_mid17 = clazz.GetMethod("getPercent", "()C");
            getZeroDigit_mid18 = clazz.GetMethod("getZeroDigit", "()C");
            setCurrency_mid19 = clazz.GetMethod("setCurrency", "(Ljava/util/Currency;)V");
            setCurrencySymbol_mid20 = clazz.GetMethod("setCurrencySymbol", "(Ljava/lang/String;)V");
            setExponentSeparator_mid21 = clazz.GetMethod("setExponentSeparator", "(Ljava/lang/String;)V");
            setInternationalCurrencySymbol_mid22 = clazz.GetMethod("setInternationalCurrencySymbol", "(Ljava/lang/String;)V");
            setMonetaryDecimalSeparator_mid23 = clazz.GetMethod("setMonetaryDecimalSeparator", "(C)V");
            setDecimalSeparator_mid24 = clazz.GetMethod("setDecimalSeparator", "(C)V");
            setDigit_mid25 = clazz.GetMethod("setDigit", "(C)V");
            setGroupingSeparator_mid26 = clazz.GetMethod("setGroupingSeparator", "(C)V");
            setInfinity_mid27 = clazz.GetMethod("setInfinity", "(Ljava/lang/String;)V");
            setMinusSign_mid28 = clazz.GetMethod("setMinusSign", "(C)V");
            setNaN_mid29 = clazz.GetMethod("setNaN", "(Ljava/lang/String;)V");
            setPatternSeparator_mid30 = clazz.GetMethod("setPatternSeparator", "(C)V");
            setPerMill_mid31 = clazz.GetMethod("setPerMill", "(C)V");
            setPercent_mid32 = clazz.GetMethod("setPercent", "(C)V");
            setZeroDigit_mid33 = clazz.GetMethod("setZeroDigit", "(C)V");
            equals_mid34 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid35 = clazz.GetMethod("hashCode", "()I");
        }

        private static readonly JConstructor ctor0;
        /// <summary>
        /// Builds a new Java object through the no-argument constructor handle, and the Java side
        /// fills in the symbols for its default locale.
        /// </summary>
        public DecimalFormatSymbols() : base(ctor0) {}

        private static readonly JConstructor ctor1;
        public DecimalFormatSymbols(java.util.Locale arg0) : base(ctor1, arg0) {}

        /// <summary>
        /// Lets a subclass pass its own constructor handle and arguments to the base class instead
        /// of the handles cached here.
        /// </summary>
        protected DecimalFormatSymbols(JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Wraps an existing Java reference without constructing a new object, which is how the
        /// factory methods below turn raw results into typed proxies.
        /// </summary>
        public DecimalFormatSymbols(JObject other) : base(other) {}

        private static readonly JMethod clone_mid0;
        /// <summary>
        /// The copy comes back as an untyped java.lang.Object proxy, so the DecimalFormatSymbols
        /// members cannot be called on it directly.
        /// </summary>
        public virtual new java.lang.Object clone() {
            return new java.lang.Object((clone_mid0.CallObject(this)));
        }

        private static readonly JMethod getInstance_mid1;
        public static DecimalFormatSymbols getInstance() {
            // Null is cast to JObject so it binds as the call target rather than as an argument,
            // because getInstance is static and has no instance.
            return new DecimalFormatSymbols((getInstance_mid1.CallObject((JObject)null)));
        }

        private static readonly JMethod getInstance_mid2;
        public static DecimalFormatSymbols getInstance(java.util.Locale arg0) {
            return new DecimalFormatSymbols((getInstance_mid2.CallObject((JObject)null, arg0)));
        }

        private static readonly JMethod getAvailableLocales_mid3;
        public static java.util.Locale[] getAvailableLocales() {
            // The returned Java array is wrapped in a JObjectArray, and the cast only succeeds if
            // Elements holds a Locale[] at run time; otherwise C# throws InvalidCastException.
            JObjectArray ret = new JObjectArray(getAvailableLocales_mid3.CallObject((JObject)null));
            return (java.util.Locale[])ret.Elements;
        }

        private static readonly JMethod getCurrency_mid4;
        /// <summary>
        /// Declaring the method virtual new hides any inherited member with the same name and
        /// starts a new virtual slot, so a call made through a base-typed reference does not reach
        /// this method.
        /// </summary>
        public virtual new java.util.Currency getCurrency() {
            return new java.util.Currency((getCurrency_mid4.CallObject(this)));
        }

        private static readonly JMethod getCurrencySymbol_mid5;
        public virtual new java.lang.String getCurrencySymbol() {
            // Each call builds a fresh C# proxy around the returned reference, so two calls give
            // two distinct wrapper objects even when Java returns the same string.
            return new java.lang.String((getCurrencySymbol_mid5.CallObject(this)));
        }

        private static readonly JMethod getDecimalSeparator_mid6;
        /// <summary>
        /// The char comes back unwrapped, because both a Java char and a C# char are single 16-bit
        /// UTF-16 code units.
        /// </summary>
        public virtual new char getDecimalSeparator() {
            return getDecimalSeparator_mid6.CallChar(this);
        }

        private static readonly JMethod getDigit_mid7;
        public virtual new char getDigit() {
            return getDigit_mid7.CallChar(this);
        }

        private static readonly JMethod getExponentSeparator_mid8;
        public virtual new java.lang.String getExponentSeparator() {
            return new java.lang.String((getExponentSeparator_mid8.CallObject(this)));
        }

        private static readonly JMethod getGroupingSeparator_mid9;
        public virtual new char getGroupingSeparator() {
            return getGroupingSeparator_mid9.CallChar(this);
        }

        private static readonly JMethod getInfinity_mid10;
        public virtual new java.lang.String getInfinity() {
            return new java.lang.String((getInfinity_mid10.CallObject(this)));
        }

        private static readonly JMethod getInternationalCurrencySymbol_mid11;
        public virtual new java.lang.String getInternationalCurrencySymbol() {
            return new java.lang.String((getInternationalCurrencySymbol_mid11.CallObject(this)));
        }

        private static readonly JMethod getMinusSign_mid12;
        public virtual new char getMinusSign() {
            return getMinusSign_mid12.CallChar(this);
        }

        private static readonly JMethod getMonetaryDecimalSeparator_mid13;
        public virtual new char getMonetaryDecimalSeparator() {
            return getMonetaryDecimalSeparator_mid13.CallChar(this);
        }

        private static readonly JMethod getNaN_mid14;
        public virtual new java.lang.String getNaN() {
            return new java.lang.String((getNaN_mid14.CallObject(this)));
        }

        private static readonly JMethod getPatternSeparator_mid15;
        public virtual new char getPatternSeparator() {
            return getPatternSeparator_mid15.CallChar(this);
        }

        private static readonly JMethod getPerMill_mid16;
        public virtual new char getPerMill() {
            return getPerMill_mid16.CallChar(this);
        }

        private static readonly JMethod getPercent_mid17;
        public virtual new char getPercent() {
            return getPercent_mid17.CallChar(this);
        }

        private static readonly JMethod getZeroDigit_mid18;
        public virtual new char getZeroDigit() {
            return getZeroDigit_mid18.CallChar(this);
        }

        private static readonly JMethod setCurrency_mid19;
        public virtual new void setCurrency(java.util.Currency arg0) {
            // Setters change the wrapped Java object in place, and a value already read through a
            // getter is not updated by them.
            setCurrency_mid19.CallVoid(this, arg0);
        }

        private static readonly JMethod setCurrencySymbol_mid20;
        public virtual new void setCurrencySymbol(java.lang.String arg0) {
            setCurrencySymbol_mid20.CallVoid(this, arg0);
        }

        private static readonly JMethod setExponentSeparator_mid21;
        public virtual new void setExponentSeparator(java.lang.String arg0) {
            setExponentSeparator_mid21.CallVoid(this, arg0);
        }

        private static readonly JMethod setInternationalCurrencySymbol_mid22;
        public virtual new void setInternationalCurrencySymbol(java.lang.String arg0) {
            setInternationalCurrencySymbol_mid22.CallVoid(this, arg0);
        }

        private static readonly JMethod setMonetaryDecimalSeparator_mid23;
        public virtual new void setMonetaryDecimalSeparator(char arg0) {
            // The monetary separator is stored apart from the plain decimal separator, so changing
            // one leaves the other as it was.
            setMonetaryDecimalSeparator_mid23.CallVoid(this, arg0);
        }

        private static readonly JMethod setDecimalSeparator_mid24;
        public virtual new void setDecimalSeparator(char arg0) {
            setDecimalSeparator_mid24.CallVoid(this, arg0);
        }

        private static readonly JMethod setDigit_mid25;
        public virtual new void setDigit(char arg0) {
            setDigit_mid25.CallVoid(this, arg0);
        }

        private static readonly JMethod setGroupingSeparator_mid26;
        public virtual new void setGroupingSeparator(char arg0) {
            setGroupingSeparator_mid26.CallVoid(this, arg0);
        }

        private static readonly JMethod setInfinity_mid27;
        public virtual new void setInfinity(java.lang.String arg0) {
            setInfinity_mid27.CallVoid(this, arg0);
        }

        private static readonly JMethod setMinusSign_mid28;
        public virtual new void setMinusSign(char arg0) {
            setMinusSign_mid28.CallVoid(this, arg0);
        }

        private static readonly JMethod setNaN_mid29;
        public virtual new void setNaN(java.lang.String arg0) {
            setNaN_mid29.CallVoid(this, arg0);
        }

        private static readonly JMethod setPatternSeparator_mid30;
        public virtual new void setPatternSeparator(char arg0) {
            setPatternSeparator_mid30.CallVoid(this, arg0);
        }

        private static readonly JMethod setPerMill_mid31;
        public virtual new void setPerMill(char arg0) {
            setPerMill_mid31.CallVoid(this, arg0);
        }

        private static readonly JMethod setPercent_mid32;
        public virtual new void setPercent(char arg0) {
            setPercent_mid32.CallVoid(this, arg0);
        }

        private static readonly JMethod setZeroDigit_mid33;
        public virtual new void setZeroDigit(char arg0) {
            // DecimalFormat writes digit n as the zero digit plus n, so with a zero digit of '0'
            // the digit seven prints as '7'.
            setZeroDigit_mid33.CallVoid(this, arg0);
        }

        private static readonly JMethod equals_mid34;
        /// <summary>
        /// equals and hashCode override rather than hide, so they dispatch here even through a
        /// java.lang.Object reference, and both defer to Java so that objects Java treats as equal
        /// also hash alike.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            return equals_mid34.CallBoolean(this, arg0);
        }

        private static readonly JMethod hashCode_mid35;
        public override int hashCode() {
            return hashCode_mid35.CallInt(this);
        }
    }
}
