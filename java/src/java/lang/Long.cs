/*
 * Exposes java.lang.Long to C# by resolving handles for its two constructors and for its static
 * and instance methods once, in the static constructor, each found by name and JNI type
 * descriptor. Every public method forwards its arguments to one of these handles. Static methods
 * pass a null target and instance methods pass this, and object results are wrapped in new String
 * or Long instances. MIN_VALUE, MAX_VALUE and SIZE are plain C# values and never go through Java.
 */
using System;
namespace java.lang {
	public sealed class Long : Number, Comparable {
/// <summary>
/// Class handle that every lookup in the static constructor goes through; the JClass property also
/// returns it.
/// </summary>
private static readonly Caffeine.Jni.JClass clazz;

/// <summary>
/// Taken from the C# long range rather than read from Java; the two agree because both are 64-bit
/// two's complement, so MIN_VALUE is -9223372036854775808.
/// </summary>
public static readonly long MIN_VALUE = long.MinValue;
public static readonly long MAX_VALUE = long.MaxValue;
/// <summary>
/// Bit width of a long, the bound for the bit-counting methods: numberOfLeadingZeros(0) returns 64.
/// </summary>
public static readonly int SIZE = 64;

/// <summary>
/// ctor0 matches descriptor (J)V, taking a long, and ctor1 matches (Ljava/lang/String;)V, taking a
/// string.
/// </summary>
private static readonly Caffeine.Jni.JConstructor ctor0;
private static readonly Caffeine.Jni.JConstructor ctor1;

/// <summary>
/// One handle per Java overload; the numeric suffix only keeps same-named overloads apart, so
/// toString_mid3, toString_mid4 and toString_mid28 are three different Java methods.
/// </summary>
private static readonly Caffeine.Jni.JMethod numberOfLeadingZeros_mid0;
private static readonly Caffeine.Jni.JMethod numberOfTrailingZeros_mid1;
private static readonly Caffeine.Jni.JMethod bitCount_mid2;
private static readonly Caffeine.Jni.JMethod toString_mid3;
private static readonly Caffeine.Jni.JMethod toString_mid4;
private static readonly Caffeine.Jni.JMethod reverseBytes_mid5;
private static readonly Caffeine.Jni.JMethod compareTo_mid6;
private static readonly Caffeine.Jni.JMethod compareTo_mid7;
private static readonly Caffeine.Jni.JMethod getLong_mid8;
private static readonly Caffeine.Jni.JMethod getLong_mid9;
private static readonly Caffeine.Jni.JMethod getLong_mid10;
private static readonly Caffeine.Jni.JMethod valueOf_mid11;
private static readonly Caffeine.Jni.JMethod valueOf_mid12;
private static readonly Caffeine.Jni.JMethod valueOf_mid13;
private static readonly Caffeine.Jni.JMethod toHexString_mid14;
private static readonly Caffeine.Jni.JMethod compare_mid15;
private static readonly Caffeine.Jni.JMethod decode_mid16;
private static readonly Caffeine.Jni.JMethod reverse_mid17;
private static readonly Caffeine.Jni.JMethod highestOneBit_mid18;
private static readonly Caffeine.Jni.JMethod lowestOneBit_mid19;
private static readonly Caffeine.Jni.JMethod rotateLeft_mid20;
private static readonly Caffeine.Jni.JMethod rotateRight_mid21;
private static readonly Caffeine.Jni.JMethod signum_mid22;
private static readonly Caffeine.Jni.JMethod toBinaryString_mid23;
private static readonly Caffeine.Jni.JMethod toOctalString_mid24;
private static readonly Caffeine.Jni.JMethod parseLong_mid25;
private static readonly Caffeine.Jni.JMethod parseLong_mid26;
private static readonly Caffeine.Jni.JMethod equals_mid27;
private static readonly Caffeine.Jni.JMethod toString_mid28;
private static readonly Caffeine.Jni.JMethod hashCode_mid29;
private static readonly Caffeine.Jni.JMethod byteValue_mid30;
private static readonly Caffeine.Jni.JMethod shortValue_mid31;
private static readonly Caffeine.Jni.JMethod intValue_mid32;
private static readonly Caffeine.Jni.JMethod longValue_mid33;
private static readonly Caffeine.Jni.JMethod floatValue_mid34;
private static readonly Caffeine.Jni.JMethod doubleValue_mid35;

/// <summary>
/// clazz must be assigned first, because every following lookup calls it.
/// </summary>
static Long () {
clazz = Caffeine.Jni.JClass.ForName("java/lang/Long");
ctor0  = clazz.GetConstructor("(J)V");
ctor1  = clazz.GetConstructor("(Ljava/lang/String;)V");
numberOfLeadingZeros_mid0  = clazz.GetStaticMethod("numberOfLeadingZeros", "(J)I");
numberOfTrailingZeros_mid1  = clazz.GetStaticMethod("numberOfTrailingZeros", "(J)I");
bitCount_mid2  = clazz.GetStaticMethod("bitCount", "(J)I");
toString_mid3  = clazz.GetStaticMethod("toString", "(JI)Ljava/lang/String;");
toString_mid4  = clazz.GetStaticMethod("toString", "(J)Ljava/lang/String;");
reverseBytes_mid5  = clazz.GetStaticMethod("reverseBytes", "(J)J");
// compareTo, equals, the no-argument toString, hashCode and the xxxValue methods are instance
// methods, so they are found with GetMethod and later invoked on this.
compareTo_mid6  = clazz.GetMethod("compareTo", "(Ljava/lang/Long;)I");
compareTo_mid7  = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
getLong_mid8  = clazz.GetStaticMethod("getLong", "(Ljava/lang/String;)Ljava/lang/Long;");
getLong_mid9  = clazz.GetStaticMethod("getLong", "(Ljava/lang/String;Ljava/lang/Long;)Ljava/lang/Long;");
getLong_mid10  = clazz.GetStaticMethod("getLong", "(Ljava/lang/String;J)Ljava/lang/Long;");
valueOf_mid11  = clazz.GetStaticMethod("valueOf", "(J)Ljava/lang/Long;");
valueOf_mid12  = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;I)Ljava/lang/Long;");
valueOf_mid13  = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/Long;");
toHexString_mid14  = clazz.GetStaticMethod("toHexString", "(J)Ljava/lang/String;");
compare_mid15  = clazz.GetStaticMethod("compare", "(JJ)I");
decode_mid16  = clazz.GetStaticMethod("decode", "(Ljava/lang/String;)Ljava/lang/Long;");
reverse_mid17  = clazz.GetStaticMethod("reverse", "(J)J");
highestOneBit_mid18  = clazz.GetStaticMethod("highestOneBit", "(J)J");
lowestOneBit_mid19  = clazz.GetStaticMethod("lowestOneBit", "(J)J");
rotateLeft_mid20  = clazz.GetStaticMethod("rotateLeft", "(JI)J");
rotateRight_mid21  = clazz.GetStaticMethod("rotateRight", "(JI)J");
signum_mid22  = clazz.GetStaticMethod("signum", "(J)I");
toBinaryString_mid23  = clazz.GetStaticMethod("toBinaryString", "(J)Ljava/lang/String;");
toOctalString_mid24  = clazz.GetStaticMethod("toOctalString", "(J)Ljava/lang/String;");
parseLong_mid25  = clazz.GetStaticMethod("parseLong", "(Ljava/lang/String;)J");
parseLong_mid26  = clazz.GetStaticMethod("parseLong", "(Ljava/lang/String;I)J");
equals_mid27  = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
toString_mid28  = clazz.GetMethod("toString", "()Ljava/lang/String;");
hashCode_mid29  = clazz.GetMethod("hashCode", "()I");
byteValue_mid30  = clazz.GetMethod("byteValue", "()B");
shortValue_mid31  = clazz.GetMethod("shortValue", "()S");
intValue_mid32  = clazz.GetMethod("intValue", "()I");
longValue_mid33  = clazz.GetMethod("longValue", "()J");
floatValue_mid34  = clazz.GetMethod("floatValue", "()F");
doubleValue_mid35  = clazz.GetMethod("doubleValue", "()D");
}

/// <summary>
/// Creates a new Java Long holding arg0 through the (J)V constructor.
/// </summary>
public Long (long arg0) 
: base (ctor0, arg0) {}
public Long (String arg0) 
: base (ctor1, arg0) {}

protected Long (Caffeine.Jni.JConstructor ctr, params object[] args) 
: base(ctr, args) {}
/// <summary>
/// Wraps an existing Java object reference instead of constructing a new one.
/// </summary>
public Long (Caffeine.Jni.JObject other) 
: base (other) {}

public static Caffeine.Jni.JClass JClass { 
get {
return  clazz;
}
}

/// <summary>
/// Counts the zero bits above the highest set bit: numberOfLeadingZeros(1) is 63 and any negative
/// value gives 0.
/// </summary>
public static int numberOfLeadingZeros ( long arg0 ) {
int __ret =
numberOfLeadingZeros_mid0.CallInt((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// numberOfTrailingZeros(8) is 3, and 0 gives 64.
/// </summary>
public static int numberOfTrailingZeros ( long arg0 ) {
int __ret =
numberOfTrailingZeros_mid1.CallInt((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// Counts set bits: bitCount(7) is 3 and bitCount(-1) is 64.
/// </summary>
public static int bitCount ( long arg0 ) {
int __ret =
bitCount_mid2.CallInt((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// Formats arg0 in radix arg1, e.g. toString(255, 16) yields "ff"; Java uses radix 10 when arg1 is
/// outside 2 to 36.
/// </summary>
public static String toString ( long arg0, int arg1 ) {
String __ret =
new String(toString_mid3.CallObject((Caffeine.Jni.JObject) null, arg0, arg1));
return __ret;
}
public static String toString ( long arg0 ) {
String __ret =
new String(toString_mid4.CallObject((Caffeine.Jni.JObject) null, arg0));
return __ret;
}
/// <summary>
/// Reverses byte order, so 0x0102030405060708 becomes 0x0807060504030201.
/// </summary>
public static long reverseBytes ( long arg0 ) {
long __ret =
reverseBytes_mid5.CallLong((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// Runs on this object's Java reference and returns a negative, zero or positive int as this value
/// is less than, equal to or greater than arg0.
/// </summary>
public int compareTo ( Long arg0 ) {
int __ret =
compareTo_mid6.CallInt((Caffeine.Jni.JObject) this, arg0);
return __ret;
}
/// <summary>
/// Bound to the Object overload, where Java casts arg0 to Long, so a non-Long argument fails on the
/// Java side.
/// </summary>
public int compareTo ( Object arg0 ) {
int __ret =
compareTo_mid7.CallInt((Caffeine.Jni.JObject) this, arg0);
return __ret;
}
/// <summary>
/// Reads the system property named arg0 and parses it as decode does; when the property is missing
/// or unparsable, the Java result is null here and the default arg1 in the two other overloads.
/// </summary>
public static Long getLong ( String arg0 ) {
// The argument goes in an explicitly built one-element array, the same single argument the params
// form would pass.
Long __ret =
new Long(getLong_mid8.CallObject((Caffeine.Jni.JObject) null, new object[] { arg0 }));
return __ret;
}
public static Long getLong ( String arg0, Long arg1 ) {
Long __ret =
new Long(getLong_mid9.CallObject((Caffeine.Jni.JObject) null, arg0, arg1));
return __ret;
}
/// <summary>
/// The long default is boxed by Java only when it is needed as the result.
/// </summary>
public static Long getLong ( String arg0, long arg1 ) {
Long __ret =
new Long(getLong_mid10.CallObject((Caffeine.Jni.JObject) null, arg0, arg1));
return __ret;
}
public static Long valueOf ( long arg0 ) {
Long __ret =
new Long(valueOf_mid11.CallObject((Caffeine.Jni.JObject) null, arg0));
return __ret;
}
/// <summary>
/// Parses arg0 in radix arg1: valueOf("-7f", 16) gives -127.
/// </summary>
public static Long valueOf ( String arg0, int arg1 ) {
Long __ret =
new Long(valueOf_mid12.CallObject((Caffeine.Jni.JObject) null, arg0, arg1));
return __ret;
}
public static Long valueOf ( String arg0 ) {
Long __ret =
new Long(valueOf_mid13.CallObject((Caffeine.Jni.JObject) null, new object[] { arg0 }));
return __ret;
}
/// <summary>
/// Treats the value as unsigned, so toHexString(-1) is sixteen "f" characters.
/// </summary>
public static String toHexString ( long arg0 ) {
String __ret =
new String(toHexString_mid14.CallObject((Caffeine.Jni.JObject) null, arg0));
return __ret;
}
/// <summary>
/// compare(3, 5) is negative, compare(5, 5) is 0.
/// </summary>
public static int compare ( long arg0, long arg1 ) {
int __ret =
compare_mid15.CallInt((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
/// <summary>
/// Accepts 0x, 0X or # for hex and a leading 0 for octal: decode("0x10") is 16 and decode("010") is
/// 8.
/// </summary>
public static Long decode ( String arg0 ) {
Long __ret =
new Long(decode_mid16.CallObject((Caffeine.Jni.JObject) null, new object[] { arg0 }));
return __ret;
}
/// <summary>
/// Reverses bit order: reverse(1) equals MIN_VALUE.
/// </summary>
public static long reverse ( long arg0 ) {
long __ret =
reverse_mid17.CallLong((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// Keeps only the highest set bit: highestOneBit(10) is 8 and 0 stays 0.
/// </summary>
public static long highestOneBit ( long arg0 ) {
long __ret =
highestOneBit_mid18.CallLong((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// Keeps only the lowest set bit: lowestOneBit(12) is 4.
/// </summary>
public static long lowestOneBit ( long arg0 ) {
long __ret =
lowestOneBit_mid19.CallLong((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// Java takes the distance modulo 64, so rotateLeft(1, 65) is 2, and a negative distance rotates
/// the other way.
/// </summary>
public static long rotateLeft ( long arg0, int arg1 ) {
long __ret =
rotateLeft_mid20.CallLong((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
public static long rotateRight ( long arg0, int arg1 ) {
long __ret =
rotateRight_mid21.CallLong((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
/// <summary>
/// Returns -1, 0 or 1 according to the sign of arg0.
/// </summary>
public static int signum ( long arg0 ) {
int __ret =
signum_mid22.CallInt((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// Unsigned base 2: toBinaryString(5) is "101" and -1 gives 64 ones.
/// </summary>
public static String toBinaryString ( long arg0 ) {
String __ret =
new String(toBinaryString_mid23.CallObject((Caffeine.Jni.JObject) null, arg0));
return __ret;
}
/// <summary>
/// Unsigned base 8: toOctalString(8) is "10".
/// </summary>
public static String toOctalString ( long arg0 ) {
String __ret =
new String(toOctalString_mid24.CallObject((Caffeine.Jni.JObject) null, arg0));
return __ret;
}
/// <summary>
/// Parses in radix 10; input such as "12a" makes Java throw NumberFormatException.
/// </summary>
public static long parseLong ( String arg0 ) {
long __ret =
parseLong_mid25.CallLong((Caffeine.Jni.JObject) null, new object[] { arg0 });
return __ret;
}
/// <summary>
/// parseLong("ff", 16) returns 255.
/// </summary>
public static long parseLong ( String arg0, int arg1 ) {
long __ret =
parseLong_mid26.CallLong((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
/// <summary>
/// True only when arg0 is a Java Long with the same value, so an Integer holding 5 is not equal to
/// a Long holding 5.
/// </summary>
public override bool equals ( Object arg0 ) {
bool __ret =
equals_mid27.CallBoolean((Caffeine.Jni.JObject) this, arg0);
return __ret;
}
public override String toString (  ) {
String __ret =
new String(toString_mid28.CallObject((Caffeine.Jni.JObject) this));
return __ret;
}
/// <summary>
/// Java computes (int)(value ^ (value &gt;&gt;&gt; 32)), so 5 hashes to 5.
/// </summary>
public override int hashCode (  ) {
int __ret =
hashCode_mid29.CallInt((Caffeine.Jni.JObject) this);
return __ret;
}
/// <summary>
/// Keeps the low 8 bits: 300 gives 44.
/// </summary>
public override sbyte byteValue (  ) {
sbyte __ret =
byteValue_mid30.CallByte((Caffeine.Jni.JObject) this);
return __ret;
}
/// <summary>
/// Keeps the low 16 bits: 70000 gives 4464.
/// </summary>
public override short shortValue (  ) {
short __ret =
shortValue_mid31.CallShort((Caffeine.Jni.JObject) this);
return __ret;
}
/// <summary>
/// Keeps the low 32 bits, so values past the int range wrap.
/// </summary>
public override int intValue (  ) {
int __ret =
intValue_mid32.CallInt((Caffeine.Jni.JObject) this);
return __ret;
}
public override long longValue (  ) {
long __ret =
longValue_mid33.CallLong((Caffeine.Jni.JObject) this);
return __ret;
}
/// <summary>
/// Large values lose precision, since a float has a 24-bit significand.
/// </summary>
public override float floatValue (  ) {
float __ret =
floatValue_mid34.CallFloat((Caffeine.Jni.JObject) this);
return __ret;
}
public override double doubleValue (  ) {
double __ret =
doubleValue_mid35.CallDouble((Caffeine.Jni.JObject) this);
return __ret;
}
	} // class Long
} // namespace java.lang
