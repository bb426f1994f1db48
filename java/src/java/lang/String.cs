/*
 * Wraps a java.lang.String object that lives in a JVM reached through JNI, so C# code can call its
 * Java methods. The static constructor resolves the Java class once and caches one handle per
 * constructor and method, each chosen by its JNI type signature. Each instance method packs its
 * arguments into an object array in declared order and invokes the matching cached handle on this
 * object. Returned Java objects are wrapped in fresh C# wrappers, and Java arrays are unpacked
 * through the Elements of JByteArray, JCharArray or JObjectArray. Implicit conversions move text
 * between C# string and this wrapper through JString.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang {
/// <summary>
/// Sealed wrapper whose Java-side identity comes from the base Object; every member below delegates
/// to the JVM rather than holding any text itself.
/// </summary>
public sealed class String : Object, java.io.Serializable, Comparable, CharSequence {

	/// <summary>
	/// Class handle resolved once by the static constructor and shared by all instances; every
	/// constructor and method handle below is looked up from it.
	/// </summary>
	private static readonly JClass clazz;
	/// <summary>
	/// Constructor handles: the number in each name is only a position, and the signature each one
	/// is bound to in the static constructor decides which public constructor uses it.
	/// </summary>
	private static readonly JConstructor ctor0;
	private static readonly JConstructor ctor1;
	private static readonly JConstructor ctor2;
	private static readonly JConstructor ctor3;
	private static readonly JConstructor ctor4;
	private static readonly JConstructor ctor5;
	private static readonly JConstructor ctor6;
	private static readonly JConstructor ctor7;
	private static readonly JConstructor ctor8;
	private static readonly JConstructor ctor9;
	private static readonly JConstructor ctor10;
	private static readonly JConstructor ctor11;
	private static readonly JConstructor ctor12;
	private static readonly JConstructor ctor13;
	private static readonly JConstructor ctor14;
	/// <summary>
	/// Method handles: overloads differ only by the field used, so indexOf_mid3 is bound to "(I)I"
	/// (search by character code) while indexOf_mid5 is bound to "(Ljava/lang/String;)I" (search by
	/// substring).
	/// </summary>
	private static readonly JMethod compareTo_mid0;
	private static readonly JMethod compareTo_mid1;
	private static readonly JMethod indexOf_mid2;
	private static readonly JMethod indexOf_mid3;
	private static readonly JMethod indexOf_mid4;
	private static readonly JMethod indexOf_mid5;
	private static readonly JMethod valueOf_mid6;
	private static readonly JMethod valueOf_mid7;
	private static readonly JMethod valueOf_mid8;
	private static readonly JMethod valueOf_mid9;
	private static readonly JMethod valueOf_mid10;
	private static readonly JMethod valueOf_mid11;
	private static readonly JMethod valueOf_mid12;
	private static readonly JMethod valueOf_mid13;
	private static readonly JMethod valueOf_mid14;
	private static readonly JMethod charAt_mid15;
	private static readonly JMethod codePointAt_mid16;
	private static readonly JMethod codePointBefore_mid17;
	private static readonly JMethod codePointCount_mid18;
	private static readonly JMethod compareToIgnoreCase_mid19;
	private static readonly JMethod concat_mid20;
	private static readonly JMethod contains_mid21;
	private static readonly JMethod contentEquals_mid22;
	private static readonly JMethod contentEquals_mid23;
	private static readonly JMethod copyValueOf_mid24;
	private static readonly JMethod copyValueOf_mid25;
	private static readonly JMethod endsWith_mid26;
	private static readonly JMethod equalsIgnoreCase_mid27;
	private static readonly JMethod format_mid28;
	private static readonly JMethod format_mid29;
	private static readonly JMethod getBytes_mid30;
	private static readonly JMethod getBytes_mid31;
	private static readonly JMethod getBytes_mid32;
	private static readonly JMethod getBytes_mid33;
	private static readonly JMethod getChars_mid34;
	private static readonly JMethod intern_mid35;
	private static readonly JMethod isEmpty_mid36;
	private static readonly JMethod lastIndexOf_mid37;
	private static readonly JMethod lastIndexOf_mid38;
	private static readonly JMethod lastIndexOf_mid39;
	private static readonly JMethod lastIndexOf_mid40;
	private static readonly JMethod length_mid41;
	private static readonly JMethod matches_mid42;
	private static readonly JMethod offsetByCodePoints_mid43;
	private static readonly JMethod regionMatches_mid44;
	private static readonly JMethod regionMatches_mid45;
	private static readonly JMethod replace_mid46;
	private static readonly JMethod replace_mid47;
	private static readonly JMethod replaceAll_mid48;
	private static readonly JMethod replaceFirst_mid49;
	private static readonly JMethod split_mid50;
	private static readonly JMethod split_mid51;
	private static readonly JMethod startsWith_mid52;
	private static readonly JMethod startsWith_mid53;
	private static readonly JMethod subSequence_mid54;
	private static readonly JMethod substring_mid55;
	private static readonly JMethod substring_mid56;
	private static readonly JMethod toCharArray_mid57;
	private static readonly JMethod toLowerCase_mid58;
	private static readonly JMethod toLowerCase_mid59;
	private static readonly JMethod toUpperCase_mid60;
	private static readonly JMethod toUpperCase_mid61;
	private static readonly JMethod trim_mid62;
	private static readonly JMethod equals_mid63;
	private static readonly JMethod toString_mid64;
	private static readonly JMethod hashCode_mid65;

    static String() {
		// JNI names classes with slashes rather than dots.
		clazz          = JClass.ForName("java/lang/String");
         ctor0  = clazz.GetConstructor( "([B)V" );
         ctor1  = clazz.GetConstructor( "([BII)V" );
         ctor2  = clazz.GetConstructor( "([BLjava/nio/charset/Charset;)V" );
         ctor3  = clazz.GetConstructor( "([BLjava/lang/String;)V" );
         ctor4  = clazz.GetConstructor( "([BIILjava/nio/charset/Charset;)V" );
         ctor5  = clazz.GetConstructor( "(Ljava/lang/StringBuilder;)V" );
         ctor6  = clazz.GetConstructor( "(Ljava/lang/StringBuffer;)V" );
         ctor7  = clazz.GetConstructor( "([III)V" );
         ctor8  = clazz.GetConstructor( "([CII)V" );
         ctor9  = clazz.GetConstructor( "([C)V" );
         ctor10  = clazz.GetConstructor( "(Ljava/lang/String;)V" );
         ctor11  = clazz.GetConstructor( "()V" );
         // ctor12 to ctor14 are assigned after the no-argument handle; each must still pair with
         // the public constructor whose parameter list matches its signature.
         ctor12 = clazz.GetConstructor( "([BIILjava/lang/String;)V" );
         ctor13 = clazz.GetConstructor( "([BI)V" );
         ctor14 = clazz.GetConstructor( "([BIII)V" );
		// Two compareTo handles exist because Java's String has both the Object-typed method
		// required by Comparable and the String-typed one.
		compareTo_mid0 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
		compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/lang/String;)I");
		indexOf_mid2 = clazz.GetMethod("indexOf", "(Ljava/lang/String;I)I");
		indexOf_mid3 = clazz.GetMethod("indexOf", "(I)I");
		indexOf_mid4 = clazz.GetMethod("indexOf", "(II)I");
		indexOf_mid5 = clazz.GetMethod("indexOf", "(Ljava/lang/String;)I");
		// Static Java methods are looked up with GetStaticMethod and later called with a null
		// JObject target instead of this.
		valueOf_mid6 = clazz.GetStaticMethod("valueOf", "(F)Ljava/lang/String;");
		valueOf_mid7 = clazz.GetStaticMethod("valueOf", "(D)Ljava/lang/String;");
		valueOf_mid8 = clazz.GetStaticMethod("valueOf", "(Z)Ljava/lang/String;");
		valueOf_mid9 = clazz.GetStaticMethod("valueOf", "([CII)Ljava/lang/String;");
		valueOf_mid10 = clazz.GetStaticMethod("valueOf", "([C)Ljava/lang/String;");
		valueOf_mid11 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/Object;)Ljava/lang/String;");
		valueOf_mid12 = clazz.GetStaticMethod("valueOf", "(C)Ljava/lang/String;");
		valueOf_mid13 = clazz.GetStaticMethod("valueOf", "(I)Ljava/lang/String;");
		valueOf_mid14 = clazz.GetStaticMethod("valueOf", "(J)Ljava/lang/String;");
		charAt_mid15 = clazz.GetMethod("charAt", "(I)C");
		codePointAt_mid16 = clazz.GetMethod("codePointAt", "(I)I");
		codePointBefore_mid17 = clazz.GetMethod("codePointBefore", "(I)I");
		codePointCount_mid18 = clazz.GetMethod("codePointCount", "(II)I");
		compareToIgnoreCase_mid19 = clazz.GetMethod("compareToIgnoreCase", "(Ljava/lang/String;)I");
		concat_mid20 = clazz.GetMethod("concat", "(Ljava/lang/String;)Ljava/lang/String;");
		contains_mid21 = clazz.GetMethod("contains", "(Ljava/lang/CharSequence;)Z");
		contentEquals_mid22 = clazz.GetMethod("contentEquals", "(Ljava/lang/StringBuffer;)Z");
		contentEquals_mid23 = clazz.GetMethod("contentEquals", "(Ljava/lang/CharSequence;)Z");
		copyValueOf_mid24 = clazz.GetStaticMethod("copyValueOf", "([CII)Ljava/lang/String;");
		copyValueOf_mid25 = clazz.GetStaticMethod("copyValueOf", "([C)Ljava/lang/String;");
		endsWith_mid26 = clazz.GetMethod("endsWith", "(Ljava/lang/String;)Z");
		equalsIgnoreCase_mid27 = clazz.GetMethod("equalsIgnoreCase", "(Ljava/lang/String;)Z");
		// Java varargs appear to JNI as one trailing Object[] parameter, so the wrappers must pass
		// a whole array.
		format_mid28 = clazz.GetStaticMethod("format", "(Ljava/util/Locale;Ljava/lang/String;[Ljava/lang/Object;)Ljava/lang/String;");
		format_mid29 = clazz.GetStaticMethod("format", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/lang/String;");
		getBytes_mid30 = clazz.GetMethod("getBytes", "()[B");
		getBytes_mid31 = clazz.GetMethod("getBytes", "(Ljava/lang/String;)[B");
		// This getBytes overload returns void: it copies into an array supplied by the caller
		// instead of returning a new one.
		getBytes_mid32 = clazz.GetMethod("getBytes", "(II[BI)V");
		getBytes_mid33 = clazz.GetMethod("getBytes", "(Ljava/nio/charset/Charset;)[B");
		getChars_mid34 = clazz.GetMethod("getChars", "(II[CI)V");
		intern_mid35 = clazz.GetMethod("intern", "()Ljava/lang/String;");
		isEmpty_mid36 = clazz.GetMethod("isEmpty", "()Z");
		lastIndexOf_mid37 = clazz.GetMethod("lastIndexOf", "(I)I");
		lastIndexOf_mid38 = clazz.GetMethod("lastIndexOf", "(II)I");
		lastIndexOf_mid39 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/String;I)I");
		lastIndexOf_mid40 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/String;)I");
		length_mid41 = clazz.GetMethod("length", "()I");
		matches_mid42 = clazz.GetMethod("matches", "(Ljava/lang/String;)Z");
		offsetByCodePoints_mid43 = clazz.GetMethod("offsetByCodePoints", "(II)I");
		regionMatches_mid44 = clazz.GetMethod("regionMatches", "(ILjava/lang/String;II)Z");
		regionMatches_mid45 = clazz.GetMethod("regionMatches", "(ZILjava/lang/String;II)Z");
		replace_mid46 = clazz.GetMethod("replace", "(CC)Ljava/lang/String;");
		replace_mid47 = clazz.GetMethod("replace", "(Ljava/lang/CharSequence;Ljava/lang/CharSequence;)Ljava/lang/String;");
		replaceAll_mid48 = clazz.GetMethod("replaceAll", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		replaceFirst_mid49 = clazz.GetMethod("replaceFirst", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		split_mid50 = clazz.GetMethod("split", "(Ljava/lang/String;)[Ljava/lang/String;");
		split_mid51 = clazz.GetMethod("split", "(Ljava/lang/String;I)[Ljava/lang/String;");
		startsWith_mid52 = clazz.GetMethod("startsWith", "(Ljava/lang/String;)Z");
		startsWith_mid53 = clazz.GetMethod("startsWith", "(Ljava/lang/String;I)Z");
		// The declared return type is CharSequence, not String, which is why subSequence wraps its
		// result differently.
		subSequence_mid54 = clazz.GetMethod("subSequence", "(II)Ljava/lang/CharSequence;");
		substring_mid55 = clazz.GetMethod("substring", "(II)Ljava/lang/String;");
		substring_mid56 = clazz.GetMethod("substring", "(I)Ljava/lang/String;");
		toCharArray_mid57 = clazz.GetMethod("toCharArray", "()[C");
		toLowerCase_mid58 = clazz.GetMethod("toLowerCase", "()Ljava/lang/String;");
		toLowerCase_mid59 = clazz.GetMethod("toLowerCase", "(Ljava/util/Locale;)Ljava/lang/String;");
		toUpperCase_mid60 = clazz.GetMethod("toUpperCase", "(Ljava/util/Locale;)Ljava/lang/String;");
		toUpperCase_mid61 = clazz.GetMethod("toUpperCase", "()Ljava/lang/String;");
		trim_mid62 = clazz.GetMethod("trim", "()Ljava/lang/String;");
		equals_mid63 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		toString_mid64 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		hashCode_mid65 = clazz.GetMethod("hashCode", "()I");
	}

	/// <summary>
	/// Lets a Java string be used wherever a C# string is expected; each use silently crosses JNI
	/// to read the text back through JString.
	/// </summary>
	public static implicit operator string (String s) {
		JString js = new JString((JObject)s);
		return js.String;
	}

	/// <summary>
	/// Builds the Java string through JString and wraps the existing reference with the JObject
	/// constructor, so the cached String(String) constructor handle is not used here.
	/// </summary>
	public static implicit operator String (string s) {
		JString js = new JString(s);
		return new String(js);
	}

	/// <summary>
	/// Each public constructor forwards its cached handle and its arguments to the base, which
	/// creates the Java object; argument order must match the handle's signature exactly.
	/// </summary>
	public String(byte[] arg0) : base(ctor0, new object[] { arg0 }) {
	}

	/// <summary>
	/// Offset and length select a byte range: (b, 2, 3) decodes b[2], b[3] and b[4].
	/// </summary>
	public String(byte[] arg0, int arg1, int arg2) : base(ctor1, new object[] { arg0, arg1, arg2 }) {
	}

	public String(byte[] arg0, java.nio.charset.Charset arg1) : base(ctor2, new object[] { arg0, arg1 }) {
	}

	/// <summary>
	/// The second argument is a charset name, matched to the "([BLjava/lang/String;)V" handle
	/// rather than the Charset-typed one.
	/// </summary>
	public String(byte[] arg0, String arg1) : base(ctor3, new object[] { arg0, arg1 }) {
	}

	public String(byte[] arg0, int arg1, int arg2, java.nio.charset.Charset arg3) : base(ctor4, new object[] { arg0, arg1, arg2, arg3 }) {
	}

	public String(StringBuilder arg0) : base(ctor5, new object[] { arg0 }) {
	}

	public String(StringBuffer arg0) : base(ctor6, new object[] { arg0 }) {
	}

	/// <summary>
	/// Takes Unicode code points as ints, then an offset and a count into that array.
	/// </summary>
	public String(int[] arg0, int arg1, int arg2) : base(ctor7, new object[] { arg0, arg1, arg2 }) {
	}

	public String(char[] arg0, int arg1, int arg2) : base(ctor8, new object[] { arg0, arg1, arg2 }) {
	}

	public String(char[] arg0) : base(ctor9, new object[] { arg0 }) {
	}

	public String(String arg0) : base(ctor10, new object[] { arg0 }) {
	}

	/// <summary>
	/// Creates an empty Java string through the "()V" handle.
	/// </summary>
	public String() : base(ctor11, new object[0]) {
	}

	public String(byte[] arg0, int arg1, int arg2, String arg3) : base(ctor12, new object[] { arg0, arg1, arg2, arg3 }) {
	}

	public String(byte[] arg0, int arg1) : base(ctor13, new object[] { arg0, arg1 }) {
	}

	public String(byte[] arg0, int arg1, int arg2, int arg3) : base(ctor14, new object[] { arg0, arg1, arg2, arg3 }) {
	}

	/// <summary>
	/// Lets code with access to a protected member pick any cached or other constructor handle
	/// directly.
	/// </summary>
	protected String(JConstructor ctr, params object[] args) : base(ctr, args) {
	}

	/// <summary>
	/// Wraps an existing Java reference without calling any Java constructor; every method below
	/// that returns a String uses this path.
	/// </summary>
	public String(JObject other) : base(other) {
	}

	/// <summary>
	/// Exposes the cached class handle so other code can use it without another lookup.
	/// </summary>
	public static JClass JClass {
		get { return clazz; }
	}

	/// <summary>
	/// Goes through the Object-typed Java method, so any Object wrapper can be passed; the String
	/// overload binds when the argument's static type is String.
	/// </summary>
	public int compareTo(Object arg0) {
		return compareTo_mid0.CallInt(this, new object[] { arg0 });
	}

	public int compareTo(String arg0) {
		return compareTo_mid1.CallInt(this, new object[] { arg0 });
	}

	/// <summary>
	/// Searches for the substring starting at index arg1: "abcabc".indexOf("c", 3) returns 5, and
	/// -1 means not found.
	/// </summary>
	public int indexOf(String arg0, int arg1) {
		return indexOf_mid2.CallInt(this, new object[] { arg0, arg1 });
	}

	/// <summary>
	/// Takes a character code as int, so a C# char argument converts implicitly and binds here:
	/// "abc".indexOf('b') returns 1.
	/// </summary>
	public int indexOf(int arg0) {
		return indexOf_mid3.CallInt(this, new object[] { arg0 });
	}

	/// <summary>
	/// Same search by character code, starting at index arg1.
	/// </summary>
	public int indexOf(int arg0, int arg1) {
		return indexOf_mid4.CallInt(this, new object[] { arg0, arg1 });
	}

	public int indexOf(String arg0) {
		return indexOf_mid5.CallInt(this, new object[] { arg0 });
	}

	/// <summary>
	/// Static calls pass a null target, and the returned Java string is wrapped in a new instance.
	/// </summary>
	public static String valueOf(float arg0) {
		return new String(valueOf_mid6.CallObject((JObject)null, new object[] { arg0 }));
	}

	public static String valueOf(double arg0) {
		return new String(valueOf_mid7.CallObject((JObject)null, new object[] { arg0 }));
	}

	/// <summary>
	/// The C# bool is passed to a handle whose signature takes Z, the JNI boolean.
	/// </summary>
	public static String valueOf(bool arg0) {
		return new String(valueOf_mid8.CallObject((JObject)null, new object[] { arg0 }));
	}

	public static String valueOf(char[] arg0, int arg1, int arg2) {
		return new String(valueOf_mid9.CallObject((JObject)null, new object[] { arg0, arg1, arg2 }));
	}

	public static String valueOf(char[] arg0) {
		return new String(valueOf_mid10.CallObject((JObject)null, new object[] { arg0 }));
	}

	public static String valueOf(Object arg0) {
		return new String(valueOf_mid11.CallObject((JObject)null, new object[] { arg0 }));
	}

	/// <summary>
	/// C# overload resolution keeps char separate from int here: valueOf('A') yields "A", while
	/// valueOf(65) uses the "(I)" handle and yields "65".
	/// </summary>
	public static String valueOf(char arg0) {
		return new String(valueOf_mid12.CallObject((JObject)null, new object[] { arg0 }));
	}

	public static String valueOf(int arg0) {
		return new String(valueOf_mid13.CallObject((JObject)null, new object[] { arg0 }));
	}

	public static String valueOf(long arg0) {
		return new String(valueOf_mid14.CallObject((JObject)null, new object[] { arg0 }));
	}

	/// <summary>
	/// Returns a single UTF-16 unit via CallChar, so a character outside the Basic Multilingual
	/// Plane comes back as one half of a surrogate pair.
	/// </summary>
	public char charAt(int arg0) {
		return charAt_mid15.CallChar(this, new object[] { arg0 });
	}

	/// <summary>
	/// Unlike charAt, combines a surrogate pair starting at arg0 into one int code point.
	/// </summary>
	public int codePointAt(int arg0) {
		return codePointAt_mid16.CallInt(this, new object[] { arg0 });
	}

	public int codePointBefore(int arg0) {
		return codePointBefore_mid17.CallInt(this, new object[] { arg0 });
	}

	/// <summary>
	/// Counts code points in the range from arg0 inclusive to arg1 exclusive, so a surrogate pair
	/// in range counts once.
	/// </summary>
	public int codePointCount(int arg0, int arg1) {
		return codePointCount_mid18.CallInt(this, new object[] { arg0, arg1 });
	}

	public int compareToIgnoreCase(String arg0) {
		return compareToIgnoreCase_mid19.CallInt(this, new object[] { arg0 });
	}

	/// <summary>
	/// Java strings are immutable: the receiver is unchanged, and the joined text is a new wrapped
	/// Java object.
	/// </summary>
	public String concat(String arg0) {
		return new String(concat_mid20.CallObject(this, new object[] { arg0 }));
	}

	public bool contains(CharSequence arg0) {
		return contains_mid21.CallBoolean(this, new object[] { arg0 });
	}

	/// <summary>
	/// Two overloads exist; C# picks this one when the argument's static type is StringBuffer,
	/// otherwise the CharSequence one.
	/// </summary>
	public bool contentEquals(StringBuffer arg0) {
		return contentEquals_mid22.CallBoolean(this, new object[] { arg0 });
	}

	public bool contentEquals(CharSequence arg0) {
		return contentEquals_mid23.CallBoolean(this, new object[] { arg0 });
	}

	/// <summary>
	/// Static call with the same offset and count meaning as the char-array constructor.
	/// </summary>
	public static String copyValueOf(char[] arg0, int arg1, int arg2) {
		return new String(copyValueOf_mid24.CallObject((JObject)null, new object[] { arg0, arg1, arg2 }));
	}

	public static String copyValueOf(char[] arg0) {
		return new String(copyValueOf_mid25.CallObject((JObject)null, new object[] { arg0 }));
	}

	public bool endsWith(String arg0) {
		return endsWith_mid26.CallBoolean(this, new object[] { arg0 });
	}

	public bool equalsIgnoreCase(String arg0) {
		return equalsIgnoreCase_mid27.CallBoolean(this, new object[] { arg0 });
	}

	/// <summary>
	/// The Object array is passed whole as the varargs parameter; the Locale controls number and
	/// date formatting.
	/// </summary>
	public static String format(java.util.Locale arg0, String arg1, Object[] arg2) {
		return new String(format_mid28.CallObject((JObject)null, new object[] { arg0, arg1, arg2 }));
	}

	public static String format(String arg0, Object[] arg1) {
		return new String(format_mid29.CallObject((JObject)null, new object[] { arg0, arg1 }));
	}

	/// <summary>
	/// Encodes with the JVM's default charset, then copies the Java byte array out through
	/// JByteArray.Elements.
	/// </summary>
	public byte[] getBytes() {
		return (byte[])new JByteArray(getBytes_mid30.CallObject(this, new object[0])).Elements;
	}

	/// <summary>
	/// The argument is a charset name, resolved on the Java side.
	/// </summary>
	public byte[] getBytes(String arg0) {
		return (byte[])new JByteArray(getBytes_mid31.CallObject(this, new object[] { arg0 })).Elements;
	}

	/// <summary>
	/// Takes source begin, source end (exclusive), destination array and destination start; nothing
	/// is returned.
	/// </summary>
	public void getBytes(int arg0, int arg1, byte[] arg2, int arg3) {
		getBytes_mid32.CallVoid(this, new object[] { arg0, arg1, arg2, arg3 });
	}

	public byte[] getBytes(java.nio.charset.Charset arg0) {
		return (byte[])new JByteArray(getBytes_mid33.CallObject(this, new object[] { arg0 })).Elements;
	}

	/// <summary>
	/// Same argument order as the void getBytes: source range first, then target array and its
	/// start index.
	/// </summary>
	public void getChars(int arg0, int arg1, char[] arg2, int arg3) {
		getChars_mid34.CallVoid(this, new object[] { arg0, arg1, arg2, arg3 });
	}

	/// <summary>
	/// Java returns its pooled canonical string, but a new C# wrapper is made on each call, so two
	/// wrappers can refer to the same Java object.
	/// </summary>
	public String intern() {
		return new String(intern_mid35.CallObject(this, new object[0]));
	}

	public bool isEmpty() {
		return isEmpty_mid36.CallBoolean(this, new object[0]);
	}

	/// <summary>
	/// Searches backwards for a character code, returning -1 when it is absent.
	/// </summary>
	public int lastIndexOf(int arg0) {
		return lastIndexOf_mid37.CallInt(this, new object[] { arg0 });
	}

	/// <summary>
	/// Backward search that begins at index arg1 instead of at the end.
	/// </summary>
	public int lastIndexOf(int arg0, int arg1) {
		return lastIndexOf_mid38.CallInt(this, new object[] { arg0, arg1 });
	}

	public int lastIndexOf(String arg0, int arg1) {
		return lastIndexOf_mid39.CallInt(this, new object[] { arg0, arg1 });
	}

	public int lastIndexOf(String arg0) {
		return lastIndexOf_mid40.CallInt(this, new object[] { arg0 });
	}

	/// <summary>
	/// Counts UTF-16 units, not code points; codePointCount gives the latter.
	/// </summary>
	public int length() {
		return length_mid41.CallInt(this, new object[0]);
	}

	/// <summary>
	/// The regular expression must match the whole string, not just part of it.
	/// </summary>
	public bool matches(String arg0) {
		return matches_mid42.CallBoolean(this, new object[] { arg0 });
	}

	/// <summary>
	/// Returns the index reached by moving arg1 code points from index arg0; a negative arg1 moves
	/// backwards.
	/// </summary>
	public int offsetByCodePoints(int arg0, int arg1) {
		return offsetByCodePoints_mid43.CallInt(this, new object[] { arg0, arg1 });
	}

	/// <summary>
	/// Arguments are this string's offset, the other string, its offset, and the length to compare.
	/// </summary>
	public bool regionMatches(int arg0, String arg1, int arg2, int arg3) {
		return regionMatches_mid44.CallBoolean(this, new object[] { arg0, arg1, arg2, arg3 });
	}

	/// <summary>
	/// Same comparison with a leading flag that, when true, ignores case.
	/// </summary>
	public bool regionMatches(bool arg0, int arg1, String arg2, int arg3, int arg4) {
		return regionMatches_mid45.CallBoolean(this, new object[] { arg0, arg1, arg2, arg3, arg4 });
	}

	/// <summary>
	/// Replaces every occurrence of one character with another.
	/// </summary>
	public String replace(char arg0, char arg1) {
		return new String(replace_mid46.CallObject(this, new object[] { arg0, arg1 }));
	}

	/// <summary>
	/// Replaces literal text, with no regular expression involved.
	/// </summary>
	public String replace(CharSequence arg0, CharSequence arg1) {
		return new String(replace_mid47.CallObject(this, new object[] { arg0, arg1 }));
	}

	/// <summary>
	/// Unlike replace, the first argument is a regular expression and the second may refer to
	/// captured groups.
	/// </summary>
	public String replaceAll(String arg0, String arg1) {
		return new String(replaceAll_mid48.CallObject(this, new object[] { arg0, arg1 }));
	}

	public String replaceFirst(String arg0, String arg1) {
		return new String(replaceFirst_mid49.CallObject(this, new object[] { arg0, arg1 }));
	}

	/// <summary>
	/// Splits on a regular expression; Java drops trailing empty strings, so "a,b,,".split(",")
	/// gives two elements.
	/// </summary>
	public String[] split(String arg0) {
		return (String[])new JObjectArray(split_mid50.CallObject(this, new object[] { arg0 })).Elements;
	}

	/// <summary>
	/// The limit caps the number of pieces; a negative limit keeps trailing empty strings.
	/// </summary>
	public String[] split(String arg0, int arg1) {
		return (String[])new JObjectArray(split_mid51.CallObject(this, new object[] { arg0, arg1 })).Elements;
	}

	public bool startsWith(String arg0) {
		return startsWith_mid52.CallBoolean(this, new object[] { arg0 });
	}

	/// <summary>
	/// Tests for the prefix starting at index arg1 rather than at zero.
	/// </summary>
	public bool startsWith(String arg0, int arg1) {
		return startsWith_mid53.CallBoolean(this, new object[] { arg0, arg1 });
	}

	/// <summary>
	/// Wrapped as CharSequenceJNIImpl because the Java signature declares CharSequence, not String.
	/// </summary>
	public CharSequence subSequence(int arg0, int arg1) {
		return new CharSequenceJNIImpl(subSequence_mid54.CallObject(this, new object[] { arg0, arg1 }));
	}

	/// <summary>
	/// The end index is exclusive: "hello".substring(1, 3) returns "el".
	/// </summary>
	public String substring(int arg0, int arg1) {
		return new String(substring_mid55.CallObject(this, new object[] { arg0, arg1 }));
	}

	/// <summary>
	/// Keeps everything from index arg0 to the end.
	/// </summary>
	public String substring(int arg0) {
		return new String(substring_mid56.CallObject(this, new object[] { arg0 }));
	}

	/// <summary>
	/// Copies the characters out of the JVM through JCharArray.Elements.
	/// </summary>
	public char[] toCharArray() {
		return (char[])new JCharArray(toCharArray_mid57.CallObject(this, new object[0])).Elements;
	}

	/// <summary>
	/// Uses the JVM's default locale, so results can differ between machines; the Locale overload
	/// fixes this.
	/// </summary>
	public String toLowerCase() {
		return new String(toLowerCase_mid58.CallObject(this, new object[0]));
	}

	public String toLowerCase(java.util.Locale arg0) {
		return new String(toLowerCase_mid59.CallObject(this, new object[] { arg0 }));
	}

	/// <summary>
	/// Upper-casing can change length under Java's rules, for example when one character maps to
	/// two.
	/// </summary>
	public String toUpperCase(java.util.Locale arg0) {
		return new String(toUpperCase_mid60.CallObject(this, new object[] { arg0 }));
	}

	public String toUpperCase() {
		return new String(toUpperCase_mid61.CallObject(this, new object[0]));
	}

	/// <summary>
	/// Java removes characters up to U+0020 from both ends.
	/// </summary>
	public String trim() {
		return new String(trim_mid62.CallObject(this, new object[0]));
	}

	/// <summary>
	/// Compares Java content, not C# references, so two separate wrappers with the same text are
	/// equal.
	/// </summary>
	public override bool equals(Object arg0) {
		return equals_mid63.CallBoolean(this, new object[] { arg0 });
	}

	/// <summary>
	/// Even here a new wrapper is built around the Java result, rather than this same C# instance
	/// being returned.
	/// </summary>
	public override String toString() {
		return new String(toString_mid64.CallObject(this, new object[0]));
	}

	/// <summary>
	/// Uses Java's hash, s[0]*31^(n-1) + ... + s[n-1]: "ab" gives 97*31 + 98 = 3105.
	/// </summary>
	public override int hashCode() {
		return hashCode_mid65.CallInt(this, new object[0]);
	}
}
}
