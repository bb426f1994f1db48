/*
 * Mirrors a Java DecimalFormat object. Creating one builds the Java object through one of three
 * resolved constructors, and every method forwards to the Java method with the same name and
 * signature over JNI. A static constructor resolves the class, the constructor handles and one
 * handle per Java method once, before any instance or static member is used, and all instances and
 * subclasses share them. Setters change state held by the Java object, and this class keeps no
 * copy of it, so later getter, format or parse calls see the change. Results that are Java objects
 * come back wrapped in the matching C# type.
 */
using System;

namespace java.text{
	using Object = java.lang.Object;
	using Number = java.lang.Number;
	using Class = java.lang.Class;
	using StringBuffer = java.lang.StringBuffer;
	using String = java.lang.String;
	public class DecimalFormat : NumberFormat {
		/// <summary>
		/// Handle to the Java class, looked up by its slash-separated internal name and exposed
		/// through the JClass property.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		/// <summary>
		/// ctor0 takes a pattern and a symbols object, ctor1 takes just a pattern, and ctor2 takes
		/// nothing, matching the three public constructors below.
		/// </summary>
		private static readonly Caffeine.Jni.JConstructor ctor0;
		private static readonly Caffeine.Jni.JConstructor ctor1;
		private static readonly Caffeine.Jni.JConstructor ctor2;
		/// <summary>
		/// One handle per Java method, and each is used by exactly one C# member below.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod applyPattern_mid0;
		private static readonly Caffeine.Jni.JMethod applyLocalizedPattern_mid1;
		private static readonly Caffeine.Jni.JMethod getDecimalFormatSymbols_mid2;
		private static readonly Caffeine.Jni.JMethod getGroupingSize_mid3;
		private static readonly Caffeine.Jni.JMethod setDecimalFormatSymbols_mid4;
		private static readonly Caffeine.Jni.JMethod getMultiplier_mid5;
		private static readonly Caffeine.Jni.JMethod getNegativePrefix_mid6;
		private static readonly Caffeine.Jni.JMethod getNegativeSuffix_mid7;
		private static readonly Caffeine.Jni.JMethod getPositivePrefix_mid8;
		private static readonly Caffeine.Jni.JMethod getPositiveSuffix_mid9;
		private static readonly Caffeine.Jni.JMethod isDecimalSeparatorAlwaysShown_mid10;
		private static readonly Caffeine.Jni.JMethod isParseBigDecimal_mid11;
		private static readonly Caffeine.Jni.JMethod setDecimalSeparatorAlwaysShown_mid12;
		private static readonly Caffeine.Jni.JMethod setGroupingSize_mid13;
		private static readonly Caffeine.Jni.JMethod setMultiplier_mid14;
		private static readonly Caffeine.Jni.JMethod setNegativePrefix_mid15;
		private static readonly Caffeine.Jni.JMethod setNegativeSuffix_mid16;
		private static readonly Caffeine.Jni.JMethod setParseBigDecimal_mid17;
		private static readonly Caffeine.Jni.JMethod setPositivePrefix_mid18;
		private static readonly Caffeine.Jni.JMethod setPositiveSuffix_mid19;
		private static readonly Caffeine.Jni.JMethod toLocalizedPattern_mid20;
		private static readonly Caffeine.Jni.JMethod toPattern_mid21;
		private static readonly Caffeine.Jni.JMethod equals_mid22;
		private static readonly Caffeine.Jni.JMethod hashCode_mid23;
		private static readonly Caffeine.Jni.JMethod clone_mid24;
		private static readonly Caffeine.Jni.JMethod format_mid25;
		private static readonly Caffeine.Jni.JMethod format_mid26;
		private static readonly Caffeine.Jni.JMethod format_mid27;
		private static readonly Caffeine.Jni.JMethod parse_mid28;
		private static readonly Caffeine.Jni.JMethod getRoundingMode_mid29;
		private static readonly Caffeine.Jni.JMethod getCurrency_mid30;
		private static readonly Caffeine.Jni.JMethod setCurrency_mid31;
		private static readonly Caffeine.Jni.JMethod formatToCharacterIterator_mid32;
		private static readonly Caffeine.Jni.JMethod getMaximumFractionDigits_mid33;
		private static readonly Caffeine.Jni.JMethod getMaximumIntegerDigits_mid34;
		private static readonly Caffeine.Jni.JMethod getMinimumFractionDigits_mid35;
		private static readonly Caffeine.Jni.JMethod getMinimumIntegerDigits_mid36;
		private static readonly Caffeine.Jni.JMethod setMaximumFractionDigits_mid37;
		private static readonly Caffeine.Jni.JMethod setMaximumIntegerDigits_mid38;
		private static readonly Caffeine.Jni.JMethod setMinimumFractionDigits_mid39;
		private static readonly Caffeine.Jni.JMethod setMinimumIntegerDigits_mid40;
		private static readonly Caffeine.Jni.JMethod setRoundingMode_mid41;
		/// <summary>
		/// The descriptors use JVM codes. For example, (Z)V for setDecimalSeparatorAlwaysShown
		/// takes a boolean and returns nothing.
		/// (JLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer; takes a
		/// long, a StringBuffer and a FieldPosition and returns a StringBuffer.
		/// </summary>
		static DecimalFormat() {
			clazz = Caffeine.Jni.JClass.ForName("java/text/DecimalFormat");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/text/DecimalFormatSymbols;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor2 = clazz.GetConstructor("()V");
			applyPattern_mid0 = clazz.GetMethod("applyPattern", "(Ljava/lang/String;)V");
			applyLocalizedPattern_mid1 = clazz.GetMethod("applyLocalizedPattern", "(Ljava/lang/String;)V");
			getDecimalFormatSymbols_mid2 = clazz.GetMethod("getDecimalFormatSymbols", "()Ljava/text/DecimalFormatSymbols;");
			getGroupingSize_mid3 = clazz.GetMethod("getGroupingSize", "()I");
			setDecimalFormatSymbols_mid4 = clazz.GetMethod("setDecimalFormatSymbols", "(Ljava/text/DecimalFormatSymbols;)V");
			getMultiplier_mid5 = clazz.GetMethod("getMultiplier", "()I");
			getNegativePrefix_mid6 = clazz.GetMethod("getNegativePrefix", "()Ljava/lang/String;");
			getNegativeSuffix_mid7 = clazz.GetMethod("getNegativeSuffix", "()Ljava/lang/String;");
			getPositivePrefix_mid8 = clazz.GetMethod("getPositivePrefix", "()Ljava/lang/String;");
			getPositiveSuffix_mid9 = clazz.GetMethod("getPositiveSuffix", "()Ljava/lang/String;");
			isDecimalSeparatorAlwaysShown_mid10 = clazz.GetMethod("isDecimalSeparatorAlwaysShown", "()Z");
			isParseBigDecimal_mid11 = clazz.GetMethod("isParseBigDecimal", "()Z");
			setDecimalSeparatorAlwaysShown_mid12 = clazz.GetMethod("setDecimalSeparatorAlwaysShown", "(Z)V");
			setGroupingSize_mid13 = clazz.GetMethod("setGroupingSize", "(I)V");
			setMultiplier_mid14 = clazz.GetMethod("setMultiplier", "(I)V");
			setNegativePrefix_mid15 = clazz.GetMethod("setNegativePrefix", "(Ljava/lang/String;)V");
			setNegativeSuffix_mid16 = clazz.GetMethod("setNegativeSuffix", "(Ljava/lang/String;)V");
			setParseBigDecimal_mid17 = clazz.GetMethod("setParseBigDecimal", "(Z)V");
			setPositivePrefix_mid18 = clazz.GetMethod("setPositivePrefix", "(Ljava/lang/String;)V");
			setPositiveSuffix_mid19 = clazz.GetMethod("setPositiveSuffix", "(Ljava/lang/String;)V");
			toLocalizedPattern_mid20 = clazz.GetMethod("toLocalizedPattern", "()Ljava/lang/String;");
			toPattern_mid21 = clazz.GetMethod("toPattern", "()Ljava/lang/String;");
			equals_mid22 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid23 = clazz.GetMethod("hashCode", "()I");
			clone_mid24 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
			// The three format handles differ only in the first parameter: an Object, J for long,
			// or D for double.
			format_mid25 = clazz.GetMethod("format", "(Ljava/lang/Object;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
			format_mid26 = clazz.GetMethod("format", "(JLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
			format_mid27 = clazz.GetMethod("format", "(DLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
			parse_mid28 = clazz.GetMethod("parse", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Number;");
			getRoundingMode_mid29 = clazz.GetMethod("getRoundingMode", "()Ljava/math/RoundingMode;");
			getCurrency_mid30 = clazz.GetMethod("getCurrency", "()Ljava/util/Currency;");
			setCurrency_mid31 = clazz.GetMethod("setCurrency", "(Ljava/util/Currency;)V");
			formatToCharacterIterator_mid32 = clazz.GetMethod("formatToCharacterIterator", "(Ljava/lang/Object;)Ljava/text/AttributedCharacterIterator;");
			getMaximumFractionDigits_mid33 = clazz.GetMethod("getMaximumFractionDigits", "()I");
			getMaximumIntegerDigits_mid34 = clazz.GetMethod("getMaximumIntegerDigits", "()I");
			getMinimumFractionDigits_mid35 = clazz.GetMethod("getMinimumFractionDigits", "()I");
			getMinimumIntegerDigits_mid36 = clazz.GetMethod("getMinimumIntegerDigits", "()I");
			setMaximumFractionDigits_mid37 = clazz.GetMethod("setMaximumFractionDigits", "(I)V");
			setMaximumIntegerDigits_mid38 = clazz.GetMethod("setMaximumIntegerDigits", "(I)V");
			setMinimumFractionDigits_mid39 = clazz.GetMethod("setMinimumFractionDigits", "(I)V");
			setMinimumIntegerDigits_mid40 = clazz.GetMethod("setMinimumIntegerDigits", "(I)V");
			setRoundingMode_mid41 = clazz.GetMethod("setRoundingMode", "(Ljava/math/RoundingMode;)V");
		}
		/// <summary>
		/// Passes the pattern and symbols to the Java constructor chosen by ctor0. The array order
		/// must match its descriptor, with the String first.
		/// </summary>
		public DecimalFormat(String arg0, DecimalFormatSymbols arg1) :
				base(ctor0, new object[]{arg0, arg1}) {
		}

		public DecimalFormat(String arg0) :
				base(ctor1, new object[]{arg0}) {
		}

		/// <summary>
		/// Calls the no-argument Java constructor, so the pattern and symbols come from the Java
		/// side's defaults.
		/// </summary>
		public DecimalFormat() :
				base(ctor2, new object[]{}) {
		}

		/// <summary>
		/// Lets a subclass create its Java object through its own constructor handle and arguments
		/// while still using every forwarding method here.
		/// </summary>
		protected DecimalFormat(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
		}
		/// <summary>
		/// Wraps an existing Java reference without building a new Java object, for example one
		/// returned by another call.
		/// </summary>
		public DecimalFormat(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}

		/// <summary>
		/// Forwards the pattern string to Java, where it is interpreted. A later toPattern call
		/// reads back the state the Java object now holds.
		/// </summary>
		public virtual void applyPattern(String arg0) {
			applyPattern_mid0.CallVoid(this, new object[]{arg0});
		}

		public virtual void applyLocalizedPattern(String arg0) {
			applyLocalizedPattern_mid1.CallVoid(this, new object[]{arg0});
		}

		/// <summary>
		/// Each call wraps the returned Java reference in a new DecimalFormatSymbols wrapper.
		/// </summary>
		public virtual DecimalFormatSymbols getDecimalFormatSymbols() {
			return new DecimalFormatSymbols(getDecimalFormatSymbols_mid2.CallObject(this, new object[]{}));
		}

		public virtual int getGroupingSize() {
			return getGroupingSize_mid3.CallInt(this, new object[]{});
		}

		public virtual void setDecimalFormatSymbols(DecimalFormatSymbols arg0) {
			setDecimalFormatSymbols_mid4.CallVoid(this, new object[]{arg0});
		}

		public virtual int getMultiplier() {
			return getMultiplier_mid5.CallInt(this, new object[]{});
		}

		/// <summary>
		/// String results come back as java.lang.String wrappers around the Java string reference,
		/// not as System.String.
		/// </summary>
		public virtual String getNegativePrefix() {
			return new String(getNegativePrefix_mid6.CallObject(this, new object[]{}));
		}

		public virtual String getNegativeSuffix() {
			return new String(getNegativeSuffix_mid7.CallObject(this, new object[]{}));
		}

		public virtual String getPositivePrefix() {
			return new String(getPositivePrefix_mid8.CallObject(this, new object[]{}));
		}

		public virtual String getPositiveSuffix() {
			return new String(getPositiveSuffix_mid9.CallObject(this, new object[]{}));
		}

		/// <summary>
		/// Boolean results use CallBoolean, which matches the Z return code in the descriptor.
		/// </summary>
		public virtual bool isDecimalSeparatorAlwaysShown() {
			return isDecimalSeparatorAlwaysShown_mid10.CallBoolean(this, new object[]{});
		}

		public virtual bool isParseBigDecimal() {
			return isParseBigDecimal_mid11.CallBoolean(this, new object[]{});
		}

		public virtual void setDecimalSeparatorAlwaysShown(bool arg0) {
			setDecimalSeparatorAlwaysShown_mid12.CallVoid(this, new object[]{arg0});
		}

		public virtual void setGroupingSize(int arg0) {
			setGroupingSize_mid13.CallVoid(this, new object[]{arg0});
		}

		public virtual void setMultiplier(int arg0) {
			setMultiplier_mid14.CallVoid(this, new object[]{arg0});
		}

		public virtual void setNegativePrefix(String arg0) {
			setNegativePrefix_mid15.CallVoid(this, new object[]{arg0});
		}

		public virtual void setNegativeSuffix(String arg0) {
			setNegativeSuffix_mid16.CallVoid(this, new object[]{arg0});
		}

		public virtual void setParseBigDecimal(bool arg0) {
			setParseBigDecimal_mid17.CallVoid(this, new object[]{arg0});
		}

		public virtual void setPositivePrefix(String arg0) {
			setPositivePrefix_mid18.CallVoid(this, new object[]{arg0});
		}

		public virtual void setPositiveSuffix(String arg0) {
			setPositiveSuffix_mid19.CallVoid(this, new object[]{arg0});
		}

		public virtual String toLocalizedPattern() {
			return new String(toLocalizedPattern_mid20.CallObject(this, new object[]{}));
		}

		public virtual String toPattern() {
			return new String(toPattern_mid21.CallObject(this, new object[]{}));
		}

		/// <summary>
		/// Equality and hashing are decided by the Java object, so equals compares using the Java
		/// object's own equals.
		/// </summary>
		public override bool equals(Object arg0) {
			return equals_mid22.CallBoolean(this, new object[]{arg0});
		}

		public override int hashCode() {
			return hashCode_mid23.CallInt(this, new object[]{});
		}

		/// <summary>
		/// The copy made in Java is wrapped as a plain Object, not as a DecimalFormat.
		/// </summary>
		public override Object clone() {
			return new Object(clone_mid24.CallObject(this, new object[]{}));
		}

		/// <summary>
		/// Being a sealed override, a subclass cannot replace this overload. The buffer and
		/// position go to Java, and the returned buffer is wrapped in a new StringBuffer.
		/// </summary>
		public sealed override StringBuffer format(Object arg0, StringBuffer arg1, FieldPosition arg2) {
			return new StringBuffer(format_mid25.CallObject(this, new object[]{arg0, arg1, arg2}));
		}

		/// <summary>
		/// C# overload resolution sends an int argument here rather than to the double overload,
		/// because int converts better to long. For example, format(5, sb, pos) runs the Java
		/// format(long, ...).
		/// </summary>
		public override StringBuffer format(long arg0, StringBuffer arg1, FieldPosition arg2) {
			return new StringBuffer(format_mid26.CallObject(this, new object[]{arg0, arg1, arg2}));
		}

		/// <summary>
		/// A double argument matches the D descriptor, so format(2.5, sb, pos) runs the Java
		/// format(double, ...).
		/// </summary>
		public override StringBuffer format(double arg0, StringBuffer arg1, FieldPosition arg2) {
			return new StringBuffer(format_mid27.CallObject(this, new object[]{arg0, arg1, arg2}));
		}

		/// <summary>
		/// The ParsePosition goes to Java as the second argument, where parsing reads and moves its
		/// index. The parsed number is wrapped in NumberJNIImpl.
		/// </summary>
		public override Number parse(String arg0, ParsePosition arg1) {
			return new java.lang.NumberJNIImpl(parse_mid28.CallObject(this, new object[]{arg0, arg1}));
		}

		/// <summary>
		/// Each call wraps the returned enum constant in a new RoundingMode wrapper.
		/// </summary>
		public override java.math.RoundingMode getRoundingMode() {
			return new java.math.RoundingMode(getRoundingMode_mid29.CallObject(this, new object[]{}));
		}

		public override java.util.Currency getCurrency() {
			return new java.util.Currency(getCurrency_mid30.CallObject(this, new object[]{}));
		}

		public override void setCurrency(java.util.Currency arg0) {
			setCurrency_mid31.CallVoid(this, new object[]{arg0});
		}

		/// <summary>
		/// Returns the formatted text as an attributed iterator, wrapped in
		/// AttributedCharacterIteratorJNIImpl so its run and attribute calls also go to Java.
		/// </summary>
		public override AttributedCharacterIterator formatToCharacterIterator(Object arg0) {
			return new AttributedCharacterIteratorJNIImpl(formatToCharacterIterator_mid32.CallObject(this, new object[]{arg0}));
		}

		/// <summary>
		/// The digit-count getters and setters override NumberFormat members and are routed to
		/// handles resolved on the Java DecimalFormat class.
		/// </summary>
		public override int getMaximumFractionDigits() {
			return getMaximumFractionDigits_mid33.CallInt(this, new object[]{});
		}

		public override int getMaximumIntegerDigits() {
			return getMaximumIntegerDigits_mid34.CallInt(this, new object[]{});
		}

		public override int getMinimumFractionDigits() {
			return getMinimumFractionDigits_mid35.CallInt(this, new object[]{});
		}

		public override int getMinimumIntegerDigits() {
			return getMinimumIntegerDigits_mid36.CallInt(this, new object[]{});
		}

		public override void setMaximumFractionDigits(int arg0) {
			setMaximumFractionDigits_mid37.CallVoid(this, new object[]{arg0});
		}

		public override void setMaximumIntegerDigits(int arg0) {
			setMaximumIntegerDigits_mid38.CallVoid(this, new object[]{arg0});
		}

		public override void setMinimumFractionDigits(int arg0) {
			setMinimumFractionDigits_mid39.CallVoid(this, new object[]{arg0});
		}

		public override void setMinimumIntegerDigits(int arg0) {
			setMinimumIntegerDigits_mid40.CallVoid(this, new object[]{arg0});
		}

		/// <summary>
		/// Like the other setters, this changes state only on the Java object, and later format
		/// calls read that state.
		/// </summary>
		public override void setRoundingMode(java.math.RoundingMode arg0) {
			setRoundingMode_mid41.CallVoid(this, new object[]{arg0});
		}

	}
}
