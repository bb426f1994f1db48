/*
 * Exposes java.lang.Character and its nested Subset, UnicodeBlock and UnicodeScript classes to C#
 * through JNI. Each class resolves its Java class once in a static field, then looks up one method
 * handle per Java overload by name and JNI type descriptor. Every public method forwards to its
 * handle: static members call it with a null instance, instance members pass this, and object
 * results are wrapped in a new C# proxy such as String, Character or UnicodeBlock. Apart from
 * these handles no state is kept, so once the static fields are initialized the calls can be made
 * in any order.
 */
using System;
using Caffeine;
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.lang
{
    /// <summary>
    /// Proxy for a Java Character object. Instances come either from the Java constructor taking a
    /// char or from wrapping an existing JObject. Most members are static helpers that need no
    /// instance; only compareTo, charValue, equals, toString() and hashCode act on this.
    /// </summary>
    public sealed class Character : java.lang.Object, java.io.Serializable, java.lang.Comparable
    {
        /// <summary>
        /// The only const and the only sbyte among these fields. getDirectionality returns sbyte,
        /// so a result of -1 compares directly with this field, while the byte DIRECTIONALITY_
        /// fields below cover 0 to 18.
        /// </summary>
        public const sbyte DIRECTIONALITY_UNDEFINED = -1;
        /// <summary>
        /// Bounds for the radix argument of digit and forDigit. 36 is ten decimal digits plus 26
        /// letters, so in radix 36 'z' stands for 35.
        /// </summary>
        public static readonly int MIN_RADIX = 2;
        public static readonly int MAX_RADIX = 36;
        /// <summary>
        /// A char spans 0 to 0xFFFF, so no single char can hold a code point above MAX_VALUE. That
        /// is why many helpers below come in both a char and an int overload.
        /// </summary>
        public static readonly char MIN_VALUE = '\0';
        public static readonly char MAX_VALUE = '\uFFFF';
        /// <summary>
        /// General category codes, matched against the int that getType returns; the byte widens to
        /// int for the comparison. The numbering jumps from FORMAT at 16 to PRIVATE_USE at 18, so
        /// no field has the value 17 and the set must not be treated as a dense range.
        /// </summary>
        public static readonly byte UNASSIGNED = (byte)0;
        public static readonly byte UPPERCASE_LETTER = (byte)1;
        public static readonly byte LOWERCASE_LETTER = (byte)2;
        public static readonly byte TITLECASE_LETTER = (byte)3;
        public static readonly byte MODIFIER_LETTER = (byte)4;
        public static readonly byte OTHER_LETTER = (byte)5;
        public static readonly byte NON_SPACING_MARK = (byte)6;
        public static readonly byte ENCLOSING_MARK = (byte)7;
        public static readonly byte COMBINING_SPACING_MARK = (byte)8;
        public static readonly byte DECIMAL_DIGIT_NUMBER = (byte)9;
        public static readonly byte LETTER_NUMBER = (byte)10;
        public static readonly byte OTHER_NUMBER = (byte)11;
        public static readonly byte SPACE_SEPARATOR = (byte)12;
        public static readonly byte LINE_SEPARATOR = (byte)13;
        public static readonly byte PARAGRAPH_SEPARATOR = (byte)14;
        public static readonly byte CONTROL = (byte)15;
        public static readonly byte FORMAT = (byte)16;
        public static readonly byte PRIVATE_USE = (byte)18;
        public static readonly byte SURROGATE = (byte)19;
        public static readonly byte DASH_PUNCTUATION = (byte)20;
        public static readonly byte START_PUNCTUATION = (byte)21;
        public static readonly byte END_PUNCTUATION = (byte)22;
        public static readonly byte CONNECTOR_PUNCTUATION = (byte)23;
        public static readonly byte OTHER_PUNCTUATION = (byte)24;
        public static readonly byte MATH_SYMBOL = (byte)25;
        public static readonly byte CURRENCY_SYMBOL = (byte)26;
        public static readonly byte MODIFIER_SYMBOL = (byte)27;
        public static readonly byte OTHER_SYMBOL = (byte)28;
        public static readonly byte INITIAL_QUOTE_PUNCTUATION = (byte)29;
        public static readonly byte FINAL_QUOTE_PUNCTUATION = (byte)30;
        /// <summary>
        /// Bidirectional class codes 0 to 18, matched against the sbyte that getDirectionality
        /// returns. Every value fits both byte and sbyte, so equality tests give the expected
        /// result.
        /// </summary>
        public static readonly byte DIRECTIONALITY_LEFT_TO_RIGHT = (byte)0;
        public static readonly byte DIRECTIONALITY_RIGHT_TO_LEFT = (byte)1;
        public static readonly byte DIRECTIONALITY_RIGHT_TO_LEFT_ARABIC = (byte)2;
        public static readonly byte DIRECTIONALITY_EUROPEAN_NUMBER = (byte)3;
        public static readonly byte DIRECTIONALITY_EUROPEAN_NUMBER_SEPARATOR = (byte)4;
        public static readonly byte DIRECTIONALITY_EUROPEAN_NUMBER_TERMINATOR = (byte)5;
        public static readonly byte DIRECTIONALITY_ARABIC_NUMBER = (byte)6;
        public static readonly byte DIRECTIONALITY_COMMON_NUMBER_SEPARATOR = (byte)7;
        public static readonly byte DIRECTIONALITY_NONSPACING_MARK = (byte)8;
        public static readonly byte DIRECTIONALITY_BOUNDARY_NEUTRAL = (byte)9;
        public static readonly byte DIRECTIONALITY_PARAGRAPH_SEPARATOR = (byte)10;
        public static readonly byte DIRECTIONALITY_SEGMENT_SEPARATOR = (byte)11;
        public static readonly byte DIRECTIONALITY_WHITESPACE = (byte)12;
        public static readonly byte DIRECTIONALITY_OTHER_NEUTRALS = (byte)13;
        public static readonly byte DIRECTIONALITY_LEFT_TO_RIGHT_EMBEDDING = (byte)14;
        public static readonly byte DIRECTIONALITY_LEFT_TO_RIGHT_OVERRIDE = (byte)15;
        public static readonly byte DIRECTIONALITY_RIGHT_TO_LEFT_EMBEDDING = (byte)16;
        public static readonly byte DIRECTIONALITY_RIGHT_TO_LEFT_OVERRIDE = (byte)17;
        public static readonly byte DIRECTIONALITY_POP_DIRECTIONAL_FORMAT = (byte)18;
        /// <summary>
        /// High surrogates run from 0xD800 to 0xDBFF and low surrogates from 0xDC00 to 0xDFFF.
        /// MIN_SURROGATE equals MIN_HIGH_SURROGATE and MAX_SURROGATE equals MAX_LOW_SURROGATE, so
        /// the whole surrogate span is the two halves back to back.
        /// </summary>
        public static readonly char MIN_HIGH_SURROGATE = '\uD800';
        public static readonly char MAX_HIGH_SURROGATE = '\uDBFF';
        public static readonly char MIN_LOW_SURROGATE = '\uDC00';
        public static readonly char MAX_LOW_SURROGATE = '\uDFFF';
        public static readonly char MIN_SURROGATE = '\uD800';
        public static readonly char MAX_SURROGATE = '\uDFFF';
        /// <summary>
        /// 65536 is 0x10000, the first code point that UTF-16 stores as two chars. MAX_CODE_POINT
        /// 1114111 is 0x10FFFF, so for example 0x1F600 lies in the supplementary range.
        /// </summary>
        public static readonly int MIN_SUPPLEMENTARY_CODE_POINT = 65536;
        public static readonly int MIN_CODE_POINT = 0;
        public static readonly int MAX_CODE_POINT = 1114111;
        /// <summary>
        /// The width of a char in bits.
        /// </summary>
        public static readonly int SIZE = 16;
        /// <summary>
        /// This field must stay first among the statics. C# runs static field initializers in
        /// textual order, and every handle below is looked up on clazz, so moving it lower would
        /// leave it null when those lookups run.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/lang/Character");
        /// <summary>
        /// Handle for the Java constructor. In the JNI descriptor "(C)V", the parentheses hold the
        /// parameter types, here one char, and V after them means void.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(C)V");
        private static readonly JMethod isJavaIdentifierStart_mid0 = clazz.GetStaticMethod("isJavaIdentifierStart", "(C)Z");
        private static readonly JMethod isJavaIdentifierStart_mid1 = clazz.GetStaticMethod("isJavaIdentifierStart", "(I)Z");
        private static readonly JMethod isJavaIdentifierPart_mid2 = clazz.GetStaticMethod("isJavaIdentifierPart", "(I)Z");
        private static readonly JMethod isJavaIdentifierPart_mid3 = clazz.GetStaticMethod("isJavaIdentifierPart", "(C)Z");
        private static readonly JMethod toString_mid4 = clazz.GetStaticMethod("toString", "(C)Ljava/lang/String;");
        private static readonly JMethod reverseBytes_mid5 = clazz.GetStaticMethod("reverseBytes", "(C)C");
        /// <summary>
        /// compareTo, charValue, equals, toString() and hashCode are looked up with GetMethod
        /// rather than GetStaticMethod, because they are instance methods. Their wrappers pass this
        /// as the call target.
        /// </summary>
        private static readonly JMethod compareTo_mid6 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
        private static readonly JMethod compareTo_mid7 = clazz.GetMethod("compareTo", "(Ljava/lang/Character;)I");
        private static readonly JMethod charValue_mid8 = clazz.GetMethod("charValue", "()C");
        private static readonly JMethod valueOf_mid9 = clazz.GetStaticMethod("valueOf", "(C)Ljava/lang/Character;");
        private static readonly JMethod getName_mid10 = clazz.GetStaticMethod("getName", "(I)Ljava/lang/String;");
        private static readonly JMethod charCount_mid11 = clazz.GetStaticMethod("charCount", "(I)I");
        /// <summary>
        /// In descriptors, [C is a char array and Ljava/lang/CharSequence; is an object of that
        /// type. Parameter order here matches the order the wrapper passes its arguments.
        /// </summary>
        private static readonly JMethod codePointAt_mid12 = clazz.GetStaticMethod("codePointAt", "([CII)I");
        private static readonly JMethod codePointAt_mid13 = clazz.GetStaticMethod("codePointAt", "(Ljava/lang/CharSequence;I)I");
        private static readonly JMethod codePointAt_mid14 = clazz.GetStaticMethod("codePointAt", "([CI)I");
        private static readonly JMethod codePointBefore_mid15 = clazz.GetStaticMethod("codePointBefore", "([CII)I");
        private static readonly JMethod codePointBefore_mid16 = clazz.GetStaticMethod("codePointBefore", "([CI)I");
        private static readonly JMethod codePointBefore_mid17 = clazz.GetStaticMethod("codePointBefore", "(Ljava/lang/CharSequence;I)I");
        private static readonly JMethod codePointCount_mid18 = clazz.GetStaticMethod("codePointCount", "([CII)I");
        private static readonly JMethod codePointCount_mid19 = clazz.GetStaticMethod("codePointCount", "(Ljava/lang/CharSequence;II)I");
        private static readonly JMethod compare_mid20 = clazz.GetStaticMethod("compare", "(CC)I");
        private static readonly JMethod highSurrogate_mid21 = clazz.GetStaticMethod("highSurrogate", "(I)C");
        private static readonly JMethod isBmpCodePoint_mid22 = clazz.GetStaticMethod("isBmpCodePoint", "(I)Z");
        private static readonly JMethod isValidCodePoint_mid23 = clazz.GetStaticMethod("isValidCodePoint", "(I)Z");
        private static readonly JMethod lowSurrogate_mid24 = clazz.GetStaticMethod("lowSurrogate", "(I)C");
        private static readonly JMethod offsetByCodePoints_mid25 = clazz.GetStaticMethod("offsetByCodePoints", "([CIIII)I");
        private static readonly JMethod offsetByCodePoints_mid26 = clazz.GetStaticMethod("offsetByCodePoints", "(Ljava/lang/CharSequence;II)I");
        private static readonly JMethod toChars_mid27 = clazz.GetStaticMethod("toChars", "(I[CI)I");
        private static readonly JMethod toChars_mid28 = clazz.GetStaticMethod("toChars", "(I)[C");
        private static readonly JMethod toLowerCase_mid29 = clazz.GetStaticMethod("toLowerCase", "(I)I");
        private static readonly JMethod toLowerCase_mid30 = clazz.GetStaticMethod("toLowerCase", "(C)C");
        private static readonly JMethod toUpperCase_mid31 = clazz.GetStaticMethod("toUpperCase", "(I)I");
        private static readonly JMethod toUpperCase_mid32 = clazz.GetStaticMethod("toUpperCase", "(C)C");
        private static readonly JMethod getType_mid33 = clazz.GetStaticMethod("getType", "(I)I");
        private static readonly JMethod getType_mid34 = clazz.GetStaticMethod("getType", "(C)I");
        private static readonly JMethod isHighSurrogate_mid35 = clazz.GetStaticMethod("isHighSurrogate", "(C)Z");
        private static readonly JMethod isLowSurrogate_mid36 = clazz.GetStaticMethod("isLowSurrogate", "(C)Z");
        private static readonly JMethod digit_mid37 = clazz.GetStaticMethod("digit", "(CI)I");
        private static readonly JMethod digit_mid38 = clazz.GetStaticMethod("digit", "(II)I");
        private static readonly JMethod forDigit_mid39 = clazz.GetStaticMethod("forDigit", "(II)C");
        private static readonly JMethod getDirectionality_mid40 = clazz.GetStaticMethod("getDirectionality", "(I)B");
        private static readonly JMethod getDirectionality_mid41 = clazz.GetStaticMethod("getDirectionality", "(C)B");
        private static readonly JMethod getNumericValue_mid42 = clazz.GetStaticMethod("getNumericValue", "(C)I");
        private static readonly JMethod getNumericValue_mid43 = clazz.GetStaticMethod("getNumericValue", "(I)I");
        private static readonly JMethod isAlphabetic_mid44 = clazz.GetStaticMethod("isAlphabetic", "(I)Z");
        private static readonly JMethod isDefined_mid45 = clazz.GetStaticMethod("isDefined", "(C)Z");
        private static readonly JMethod isDefined_mid46 = clazz.GetStaticMethod("isDefined", "(I)Z");
        private static readonly JMethod isDigit_mid47 = clazz.GetStaticMethod("isDigit", "(C)Z");
        private static readonly JMethod isDigit_mid48 = clazz.GetStaticMethod("isDigit", "(I)Z");
        private static readonly JMethod isISOControl_mid49 = clazz.GetStaticMethod("isISOControl", "(I)Z");
        private static readonly JMethod isISOControl_mid50 = clazz.GetStaticMethod("isISOControl", "(C)Z");
        private static readonly JMethod isIdentifierIgnorable_mid51 = clazz.GetStaticMethod("isIdentifierIgnorable", "(C)Z");
        private static readonly JMethod isIdentifierIgnorable_mid52 = clazz.GetStaticMethod("isIdentifierIgnorable", "(I)Z");
        private static readonly JMethod isIdeographic_mid53 = clazz.GetStaticMethod("isIdeographic", "(I)Z");
        private static readonly JMethod isJavaLetter_mid54 = clazz.GetStaticMethod("isJavaLetter", "(C)Z");
        private static readonly JMethod isJavaLetterOrDigit_mid55 = clazz.GetStaticMethod("isJavaLetterOrDigit", "(C)Z");
        private static readonly JMethod isLetter_mid56 = clazz.GetStaticMethod("isLetter", "(C)Z");
        private static readonly JMethod isLetter_mid57 = clazz.GetStaticMethod("isLetter", "(I)Z");
        private static readonly JMethod isLetterOrDigit_mid58 = clazz.GetStaticMethod("isLetterOrDigit", "(C)Z");
        private static readonly JMethod isLetterOrDigit_mid59 = clazz.GetStaticMethod("isLetterOrDigit", "(I)Z");
        private static readonly JMethod isLowerCase_mid60 = clazz.GetStaticMethod("isLowerCase", "(I)Z");
        private static readonly JMethod isLowerCase_mid61 = clazz.GetStaticMethod("isLowerCase", "(C)Z");
        private static readonly JMethod isMirrored_mid62 = clazz.GetStaticMethod("isMirrored", "(C)Z");
        private static readonly JMethod isMirrored_mid63 = clazz.GetStaticMethod("isMirrored", "(I)Z");
        private static readonly JMethod isSpace_mid64 = clazz.GetStaticMethod("isSpace", "(C)Z");
        private static readonly JMethod isSpaceChar_mid65 = clazz.GetStaticMethod("isSpaceChar", "(C)Z");
        private static readonly JMethod isSpaceChar_mid66 = clazz.GetStaticMethod("isSpaceChar", "(I)Z");
        private static readonly JMethod isSupplementaryCodePoint_mid67 = clazz.GetStaticMethod("isSupplementaryCodePoint", "(I)Z");
        private static readonly JMethod isSurrogate_mid68 = clazz.GetStaticMethod("isSurrogate", "(C)Z");
        private static readonly JMethod isSurrogatePair_mid69 = clazz.GetStaticMethod("isSurrogatePair", "(CC)Z");
        private static readonly JMethod isTitleCase_mid70 = clazz.GetStaticMethod("isTitleCase", "(I)Z");
        private static readonly JMethod isTitleCase_mid71 = clazz.GetStaticMethod("isTitleCase", "(C)Z");
        private static readonly JMethod isUnicodeIdentifierPart_mid72 = clazz.GetStaticMethod("isUnicodeIdentifierPart", "(I)Z");
        private static readonly JMethod isUnicodeIdentifierPart_mid73 = clazz.GetStaticMethod("isUnicodeIdentifierPart", "(C)Z");
        private static readonly JMethod isUnicodeIdentifierStart_mid74 = clazz.GetStaticMethod("isUnicodeIdentifierStart", "(C)Z");
        private static readonly JMethod isUnicodeIdentifierStart_mid75 = clazz.GetStaticMethod("isUnicodeIdentifierStart", "(I)Z");
        private static readonly JMethod isUpperCase_mid76 = clazz.GetStaticMethod("isUpperCase", "(I)Z");
        private static readonly JMethod isUpperCase_mid77 = clazz.GetStaticMethod("isUpperCase", "(C)Z");
        private static readonly JMethod isWhitespace_mid78 = clazz.GetStaticMethod("isWhitespace", "(I)Z");
        private static readonly JMethod isWhitespace_mid79 = clazz.GetStaticMethod("isWhitespace", "(C)Z");
        private static readonly JMethod toCodePoint_mid80 = clazz.GetStaticMethod("toCodePoint", "(CC)I");
        private static readonly JMethod toTitleCase_mid81 = clazz.GetStaticMethod("toTitleCase", "(C)C");
        private static readonly JMethod toTitleCase_mid82 = clazz.GetStaticMethod("toTitleCase", "(I)I");
        /// <summary>
        /// These back the overrides of equals, toString and hashCode at the end of the class, so
        /// those calls run the Java implementations on the wrapped object.
        /// </summary>
        private static readonly JMethod equals_mid83 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        private static readonly JMethod toString_mid84 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        private static readonly JMethod hashCode_mid85 = clazz.GetMethod("hashCode", "()I");
        /// <summary>
        /// Builds a new Java Character by calling the Java constructor through ctor0 with the given
        /// char.
        /// </summary>
        public Character(char arg0) : base(ctor0, arg0)
        {
        }
        /// <summary>
        /// Takes any constructor handle plus its arguments and hands both to the base class.
        /// </summary>
        protected Character(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        /// <summary>
        /// Wraps an already existing Java object without calling a Java constructor. valueOf uses
        /// this path for the reference it gets back.
        /// </summary>
        public Character(JObject other) : base(other)
        {
        }
        /// <summary>
        /// Returns the same handle held in clazz, so callers can reach the resolved Java class.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Static wrappers pass null as the instance because the Java method is static. The char
        /// argument is forwarded unchanged and the Java boolean comes back as is.
        /// </summary>
        public static bool isJavaIdentifierStart(char arg0)
        {
bool __Ret = isJavaIdentifierStart_mid0.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// The int overload takes a full code point, so values above MAX_VALUE such as 0x1F600 can
        /// be tested, which the char overload cannot express.
        /// </summary>
        public static bool isJavaIdentifierStart(int arg0)
        {
bool __Ret = isJavaIdentifierStart_mid1.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isJavaIdentifierPart(int arg0)
        {
bool __Ret = isJavaIdentifierPart_mid2.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isJavaIdentifierPart(char arg0)
        {
bool __Ret = isJavaIdentifierPart_mid3.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Static form that turns one char into a Java string. It wraps the returned reference in a
        /// new String proxy and is separate from the instance toString() near the end.
        /// </summary>
        public static String toString(char arg0)
        {
String __Ret = new String(toString_mid4.CallObject(null, arg0));
    return __Ret;
        }

        /// <summary>
        /// Swaps the two bytes of the char, so 0x1234 becomes 0x3412.
        /// </summary>
        public static char reverseBytes(char arg0)
        {
char __Ret = reverseBytes_mid5.CallChar(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Instance call with this as the target. The descriptor takes a plain Object, so the
        /// argument is any java.lang.Object proxy.
        /// </summary>
        public int compareTo(java.lang.Object arg0)
        {
int __Ret = compareTo_mid6.CallInt(this, arg0);
    return __Ret;
        }

        /// <summary>
        /// Same comparison through the overload whose descriptor takes a Character, which uses a
        /// separate handle from the Object version.
        /// </summary>
        public int compareTo(java.lang.Character arg0)
        {
int __Ret = compareTo_mid7.CallInt(this, arg0);
    return __Ret;
        }

        /// <summary>
        /// Reads the char held by the wrapped Java object.
        /// </summary>
        public char charValue()
        {
char __Ret = charValue_mid8.CallChar(this);
    return __Ret;
        }

        /// <summary>
        /// Each call wraps the returned reference in a new C# Character, so two results are
        /// distinct C# objects even for the same char; compare them with equals, not by reference.
        /// </summary>
        public static java.lang.Character valueOf(char arg0)
        {
java.lang.Character __Ret = new Character(valueOf_mid9.CallObject(null, arg0));
    return __Ret;
        }

        /// <summary>
        /// Takes a code point as int and wraps the returned Java string in a String proxy.
        /// </summary>
        public static String getName(int arg0)
        {
String __Ret = new String(getName_mid10.CallObject(null, arg0));
    return __Ret;
        }

        /// <summary>
        /// Reports how many chars a code point needs in UTF-16. For example, 0x41 gives 1, and
        /// 0x1F600, being at least MIN_SUPPLEMENTARY_CODE_POINT, gives 2.
        /// </summary>
        public static int charCount(int arg0)
        {
int __Ret = charCount_mid11.CallInt(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Three-argument form: arg1 is the index to read and arg2 a limit the read may not reach.
        /// With chars {0xD83D, 0xDE00}, index 0 and limit 2 yield 0x1F600, while limit 1 stops
        /// before the low half and yields 0xD83D.
        /// </summary>
        public static int codePointAt(char[] arg0, int arg1, int arg2)
        {
int __Ret = codePointAt_mid12.CallInt(null, arg0, arg1, arg2);
    return __Ret;
        }

        /// <summary>
        /// Same read over a CharSequence, bounded by its length instead of an explicit limit.
        /// </summary>
        public static int codePointAt(java.lang.CharSequence arg0, int arg1)
        {
int __Ret = codePointAt_mid13.CallInt(null, arg0, arg1);
    return __Ret;
        }

        /// <summary>
        /// Two-argument form bounded by the array length. It is the three-argument form with a
        /// limit equal to the array's length.
        /// </summary>
        public static int codePointAt(char[] arg0, int arg1)
        {
int __Ret = codePointAt_mid14.CallInt(null, arg0, arg1);
    return __Ret;
        }

        /// <summary>
        /// Reads the code point that ends just before arg1, pairing it with the char before it if
        /// the two form a surrogate pair. With chars {0xD83D, 0xDE00}, index 2 yields 0x1F600 when
        /// arg2, the lowest index it may look at, is 0; a start of 1 keeps it from pairing and
        /// yields 0xDE00.
        /// </summary>
        public static int codePointBefore(char[] arg0, int arg1, int arg2)
        {
int __Ret = codePointBefore_mid15.CallInt(null, arg0, arg1, arg2);
    return __Ret;
        }

        /// <summary>
        /// Two-argument form with no lower bound other than the start of the array. Index 1 in
        /// {0xD83D, 0xDE00} yields 0xD83D.
        /// </summary>
        public static int codePointBefore(char[] arg0, int arg1)
        {
int __Ret = codePointBefore_mid16.CallInt(null, arg0, arg1);
    return __Ret;
        }

        public static int codePointBefore(java.lang.CharSequence arg0, int arg1)
        {
int __Ret = codePointBefore_mid17.CallInt(null, arg0, arg1);
    return __Ret;
        }

        /// <summary>
        /// For the char[] form the last two arguments are an offset and a count, whereas the
        /// CharSequence form below takes begin and end indexes. With {0x41, 0xD83D, 0xDE00}, offset
        /// 0 and count 3 give 2 code points.
        /// </summary>
        public static int codePointCount(char[] arg0, int arg1, int arg2)
        {
int __Ret = codePointCount_mid18.CallInt(null, arg0, arg1, arg2);
    return __Ret;
        }

        /// <summary>
        /// Here arg2 is an exclusive end index, not a count. Passing a count by mistake shifts the
        /// range.
        /// </summary>
        public static int codePointCount(java.lang.CharSequence arg0, int arg1, int arg2)
        {
int __Ret = codePointCount_mid19.CallInt(null, arg0, arg1, arg2);
    return __Ret;
        }

        /// <summary>
        /// Orders two chars by value; only the sign of the result matters. compare('a', 'b') is
        /// negative and equal chars give 0.
        /// </summary>
        public static int compare(char arg0, char arg1)
        {
int __Ret = compare_mid20.CallInt(null, arg0, arg1);
    return __Ret;
        }

        /// <summary>
        /// Splits a supplementary code point into its UTF-16 high half. For 0x1F600: 0x1F600 -
        /// 0x10000 = 0xF600, and 0xF600 &gt;&gt; 10 is 0x3D, giving 0xD800 + 0x3D = 0xD83D.
        /// </summary>
        public static char highSurrogate(int arg0)
        {
char __Ret = highSurrogate_mid21.CallChar(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// True for 0 through 0xFFFF, the values a single char can hold.
        /// </summary>
        public static bool isBmpCodePoint(int arg0)
        {
bool __Ret = isBmpCodePoint_mid22.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// True for 0 through MAX_CODE_POINT; negative values and anything above 0x10FFFF fail.
        /// </summary>
        public static bool isValidCodePoint(int arg0)
        {
bool __Ret = isValidCodePoint_mid23.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// The matching low half. 0xF600 &amp; 0x3FF is 0x200, giving 0xDC00 + 0x200 = 0xDE00 for
        /// 0x1F600.
        /// </summary>
        public static char lowSurrogate(int arg0)
        {
char __Ret = lowSurrogate_mid24.CallChar(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Five arguments: the array, a start and a count that bound the usable subarray, a
        /// starting index, and a code point offset. In {0x41, 0xD83D, 0xDE00, 0x42}, start 0 and
        /// count 4, moving 2 code points from index 0 lands on index 3, because the surrogate pair
        /// counts as one.
        /// </summary>
        public static int offsetByCodePoints(char[] arg0, int arg1, int arg2, int arg3, int arg4)
        {
int __Ret = offsetByCodePoints_mid25.CallInt(null, arg0, arg1, arg2, arg3, arg4);
    return __Ret;
        }

        /// <summary>
        /// CharSequence form taking a starting index and a code point offset; a negative offset
        /// moves backwards.
        /// </summary>
        public static int offsetByCodePoints(java.lang.CharSequence arg0, int arg1, int arg2)
        {
int __Ret = offsetByCodePoints_mid26.CallInt(null, arg0, arg1, arg2);
    return __Ret;
        }

        /// <summary>
        /// Writes the UTF-16 form of arg0 into the caller's array at arg2 and returns how many
        /// chars were written, 1 or 2. The array therefore needs room for two chars from arg2 when
        /// the code point is supplementary.
        /// </summary>
        public static int toChars(int arg0, char[] arg1, int arg2)
        {
int __Ret = toChars_mid27.CallInt(null, arg0, arg1, arg2);
    return __Ret;
        }

        /// <summary>
        /// Returns a fresh array instead of writing into one. The returned Java char array is
        /// wrapped in a JCharArray and its Elements are cast through object to char[].
        /// </summary>
        public static char[] toChars(int arg0)
        {
char[] __Ret = (char[])(object)new JCharArray(toChars_mid28.CallObject(null, arg0)).Elements;
    return __Ret;
        }

        /// <summary>
        /// Case mapping on a full code point; the char overload below handles only a single 16-bit
        /// unit.
        /// </summary>
        public static int toLowerCase(int arg0)
        {
int __Ret = toLowerCase_mid29.CallInt(null, arg0);
    return __Ret;
        }

        public static char toLowerCase(char arg0)
        {
char __Ret = toLowerCase_mid30.CallChar(null, arg0);
    return __Ret;
        }

        public static int toUpperCase(int arg0)
        {
int __Ret = toUpperCase_mid31.CallInt(null, arg0);
    return __Ret;
        }

        public static char toUpperCase(char arg0)
        {
char __Ret = toUpperCase_mid32.CallChar(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Returns the category as int, to be compared with the byte category fields above, such as
        /// UPPERCASE_LETTER for 'A'.
        /// </summary>
        public static int getType(int arg0)
        {
int __Ret = getType_mid33.CallInt(null, arg0);
    return __Ret;
        }

        public static int getType(char arg0)
        {
int __Ret = getType_mid34.CallInt(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// True only in 0xD800 to 0xDBFF, the same range as MIN_HIGH_SURROGATE to
        /// MAX_HIGH_SURROGATE.
        /// </summary>
        public static bool isHighSurrogate(char arg0)
        {
bool __Ret = isHighSurrogate_mid35.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// True only in 0xDC00 to 0xDFFF.
        /// </summary>
        public static bool isLowSurrogate(char arg0)
        {
bool __Ret = isLowSurrogate_mid36.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Value of the char as a digit in radix arg1. digit('f', 16) is 15 and digit('7', 8) is 7,
        /// while digit('9', 8) is -1 because 9 is not an octal digit.
        /// </summary>
        public static int digit(char arg0, int arg1)
        {
int __Ret = digit_mid37.CallInt(null, arg0, arg1);
    return __Ret;
        }

        /// <summary>
        /// Same as the char form but taking a code point.
        /// </summary>
        public static int digit(int arg0, int arg1)
        {
int __Ret = digit_mid38.CallInt(null, arg0, arg1);
    return __Ret;
        }

        /// <summary>
        /// Inverse of digit: forDigit(15, 16) yields 'f'.
        /// </summary>
        public static char forDigit(int arg0, int arg1)
        {
char __Ret = forDigit_mid39.CallChar(null, arg0, arg1);
    return __Ret;
        }

        /// <summary>
        /// Reads the Java byte through CallByte into an sbyte, which keeps -1 negative so it
        /// matches DIRECTIONALITY_UNDEFINED.
        /// </summary>
        public static sbyte getDirectionality(int arg0)
        {
sbyte __Ret = getDirectionality_mid40.CallByte(null, arg0);
    return __Ret;
        }

        public static sbyte getDirectionality(char arg0)
        {
sbyte __Ret = getDirectionality_mid41.CallByte(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Unlike digit, this takes no radix. For example, getNumericValue('a') is 10 and '5' gives
        /// 5.
        /// </summary>
        public static int getNumericValue(char arg0)
        {
int __Ret = getNumericValue_mid42.CallInt(null, arg0);
    return __Ret;
        }

        public static int getNumericValue(int arg0)
        {
int __Ret = getNumericValue_mid43.CallInt(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Only an int overload exists for isAlphabetic, so callers holding a char pass it as its
        /// code point.
        /// </summary>
        public static bool isAlphabetic(int arg0)
        {
bool __Ret = isAlphabetic_mid44.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isDefined(char arg0)
        {
bool __Ret = isDefined_mid45.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isDefined(int arg0)
        {
bool __Ret = isDefined_mid46.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isDigit(char arg0)
        {
bool __Ret = isDigit_mid47.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isDigit(int arg0)
        {
bool __Ret = isDigit_mid48.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isISOControl(int arg0)
        {
bool __Ret = isISOControl_mid49.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isISOControl(char arg0)
        {
bool __Ret = isISOControl_mid50.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isIdentifierIgnorable(char arg0)
        {
bool __Ret = isIdentifierIgnorable_mid51.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isIdentifierIgnorable(int arg0)
        {
bool __Ret = isIdentifierIgnorable_mid52.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Int-only, like isAlphabetic.
        /// </summary>
        public static bool isIdeographic(int arg0)
        {
bool __Ret = isIdeographic_mid53.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Char-only; there is no int overload for isJavaLetter or isJavaLetterOrDigit here.
        /// </summary>
        public static bool isJavaLetter(char arg0)
        {
bool __Ret = isJavaLetter_mid54.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isJavaLetterOrDigit(char arg0)
        {
bool __Ret = isJavaLetterOrDigit_mid55.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isLetter(char arg0)
        {
bool __Ret = isLetter_mid56.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isLetter(int arg0)
        {
bool __Ret = isLetter_mid57.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isLetterOrDigit(char arg0)
        {
bool __Ret = isLetterOrDigit_mid58.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isLetterOrDigit(int arg0)
        {
bool __Ret = isLetterOrDigit_mid59.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isLowerCase(int arg0)
        {
bool __Ret = isLowerCase_mid60.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isLowerCase(char arg0)
        {
bool __Ret = isLowerCase_mid61.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isMirrored(char arg0)
        {
bool __Ret = isMirrored_mid62.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isMirrored(int arg0)
        {
bool __Ret = isMirrored_mid63.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Char-only, unlike isSpaceChar and isWhitespace, which have int forms too.
        /// </summary>
        public static bool isSpace(char arg0)
        {
bool __Ret = isSpace_mid64.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isSpaceChar(char arg0)
        {
bool __Ret = isSpaceChar_mid65.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isSpaceChar(int arg0)
        {
bool __Ret = isSpaceChar_mid66.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// True for 0x10000 through 0x10FFFF, the code points that need two chars.
        /// </summary>
        public static bool isSupplementaryCodePoint(int arg0)
        {
bool __Ret = isSupplementaryCodePoint_mid67.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// True anywhere in 0xD800 to 0xDFFF, covering both halves.
        /// </summary>
        public static bool isSurrogate(char arg0)
        {
bool __Ret = isSurrogate_mid68.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// arg0 must be the high half and arg1 the low half. (0xD83D, 0xDE00) is a pair; swapped,
        /// it is not.
        /// </summary>
        public static bool isSurrogatePair(char arg0, char arg1)
        {
bool __Ret = isSurrogatePair_mid69.CallBoolean(null, arg0, arg1);
    return __Ret;
        }

        public static bool isTitleCase(int arg0)
        {
bool __Ret = isTitleCase_mid70.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isTitleCase(char arg0)
        {
bool __Ret = isTitleCase_mid71.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isUnicodeIdentifierPart(int arg0)
        {
bool __Ret = isUnicodeIdentifierPart_mid72.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isUnicodeIdentifierPart(char arg0)
        {
bool __Ret = isUnicodeIdentifierPart_mid73.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isUnicodeIdentifierStart(char arg0)
        {
bool __Ret = isUnicodeIdentifierStart_mid74.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isUnicodeIdentifierStart(int arg0)
        {
bool __Ret = isUnicodeIdentifierStart_mid75.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isUpperCase(int arg0)
        {
bool __Ret = isUpperCase_mid76.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isUpperCase(char arg0)
        {
bool __Ret = isUpperCase_mid77.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isWhitespace(int arg0)
        {
bool __Ret = isWhitespace_mid78.CallBoolean(null, arg0);
    return __Ret;
        }

        public static bool isWhitespace(char arg0)
        {
bool __Ret = isWhitespace_mid79.CallBoolean(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Joins a high and a low surrogate into one code point, the inverse of highSurrogate and
        /// lowSurrogate: (0xD83D, 0xDE00) gives 0x1F600. The arguments must be in that order.
        /// </summary>
        public static int toCodePoint(char arg0, char arg1)
        {
int __Ret = toCodePoint_mid80.CallInt(null, arg0, arg1);
    return __Ret;
        }

        /// <summary>
        /// Title-case mapping for one char; the int overload below covers supplementary code
        /// points.
        /// </summary>
        public static char toTitleCase(char arg0)
        {
char __Ret = toTitleCase_mid81.CallChar(null, arg0);
    return __Ret;
        }

        public static int toTitleCase(int arg0)
        {
int __Ret = toTitleCase_mid82.CallInt(null, arg0);
    return __Ret;
        }

        /// <summary>
        /// Runs the Java equals on the wrapped object, passing this as target. Equality follows
        /// Java's rules, not C# reference equality.
        /// </summary>
        public override bool equals(java.lang.Object arg0)
        {
bool __Ret = equals_mid83.CallBoolean(this, arg0);
    return __Ret;
        }

        /// <summary>
        /// Instance form: the wrapped object's own text, wrapped in a new String proxy.
        /// </summary>
        public override String toString()
        {
String __Ret = new String(toString_mid84.CallObject(this));
    return __Ret;
        }

        /// <summary>
        /// Java hash of the wrapped object, kept consistent with equals above.
        /// </summary>
        public override int hashCode()
        {
int __Ret = hashCode_mid85.CallInt(this);
    return __Ret;
        }

        /// <summary>
        /// Proxy for Character.Subset. It declares its own clazz and handles, which shadow the
        /// outer class's fields inside this body, so these lookups run against the Subset class.
        /// </summary>
        public class Subset : java.lang.Object
        {
            private static readonly JClass clazz = JClass.ForName("java/lang/Character$Subset");
            private static readonly JMethod equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            private static readonly JMethod toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            private static readonly JMethod hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            /// <summary>
            /// Takes a constructor handle and arguments for subclass construction; no public
            /// constructor builds a new Java Subset from values.
            /// </summary>
            protected Subset(JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }
            public Subset(JObject other) : base(other)
            {
            }
            public static JClass JClass
            {
                get
                {
                    return clazz;
                }
            }

            /// <summary>
            /// Sealed, so UnicodeBlock and any other subclass inherit these three Java-backed
            /// overrides unchanged.
            /// </summary>
            public sealed override bool equals(java.lang.Object arg0)
            {
bool __Ret = equals_mid0.CallBoolean(this, arg0);
    return __Ret;
            }

            public sealed override String toString()
            {
String __Ret = new String(toString_mid1.CallObject(this));
    return __Ret;
            }

            public sealed override int hashCode()
            {
int __Ret = hashCode_mid2.CallInt(this);
    return __Ret;
            }

        }

        /// <summary>
        /// Proxy for Character.UnicodeBlock. It only adds static lookups; equals, toString and
        /// hashCode come from Subset.
        /// </summary>
        public sealed class UnicodeBlock : java.lang.Character.Subset
        {
            private static readonly JClass clazz = JClass.ForName("java/lang/Character$UnicodeBlock");
            private static readonly JMethod forName_mid0 = clazz.GetStaticMethod("forName", "(Ljava/lang/String;)Ljava/lang/Character$UnicodeBlock;");
            private static readonly JMethod of_mid1 = clazz.GetStaticMethod("of", "(I)Ljava/lang/Character$UnicodeBlock;");
            private static readonly JMethod of_mid2 = clazz.GetStaticMethod("of", "(C)Ljava/lang/Character$UnicodeBlock;");
            protected UnicodeBlock(JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }
            public UnicodeBlock(JObject other) : base(other)
            {
            }
            public static JClass JClass
            {
                get
                {
                    return clazz;
                }
            }

            /// <summary>
            /// Looks a block up by its name string and wraps the Java result in a new UnicodeBlock
            /// proxy.
            /// </summary>
            public static java.lang.Character.UnicodeBlock forName(String arg0)
            {
java.lang.Character.UnicodeBlock __Ret = new UnicodeBlock(forName_mid0.CallObject(null, arg0));
    return __Ret;
            }

            /// <summary>
            /// Finds the block containing a code point; the char overload below accepts only single
            /// 16-bit values.
            /// </summary>
            public static java.lang.Character.UnicodeBlock of(int arg0)
            {
java.lang.Character.UnicodeBlock __Ret = new UnicodeBlock(of_mid1.CallObject(null, arg0));
    return __Ret;
            }

            public static java.lang.Character.UnicodeBlock of(char arg0)
            {
java.lang.Character.UnicodeBlock __Ret = new UnicodeBlock(of_mid2.CallObject(null, arg0));
    return __Ret;
            }

        }

        /// <summary>
        /// Proxy for the Java enum Character.UnicodeScript, built on the java.lang.Enum proxy.
        /// </summary>
        public sealed class UnicodeScript : java.lang.Enum
        {
            private static readonly JClass clazz = JClass.ForName("java/lang/Character$UnicodeScript");
            private static readonly JMethod forName_mid0 = clazz.GetStaticMethod("forName", "(Ljava/lang/String;)Ljava/lang/Character$UnicodeScript;");
            private static readonly JMethod values_mid1 = clazz.GetStaticMethod("values", "()[Ljava/lang/Character$UnicodeScript;");
            private static readonly JMethod valueOf_mid2 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/Character$UnicodeScript;");
            private static readonly JMethod of_mid3 = clazz.GetStaticMethod("of", "(I)Ljava/lang/Character$UnicodeScript;");
            protected UnicodeScript(JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }
            public UnicodeScript(JObject other) : base(other)
            {
            }
            public static JClass JClass
            {
                get
                {
                    return clazz;
                }
            }

            /// <summary>
            /// Looks a script up by name. valueOf below takes a String too but goes through the
            /// enum's own valueOf handle.
            /// </summary>
            public static java.lang.Character.UnicodeScript forName(String arg0)
            {
java.lang.Character.UnicodeScript __Ret = new UnicodeScript(forName_mid0.CallObject(null, arg0));
    return __Ret;
            }

            /// <summary>
            /// Calls the Java values method, wraps the returned array in a JObjectArray, and casts
            /// its Elements through object to a UnicodeScript array.
            /// </summary>
            public static java.lang.Character.UnicodeScript[] values()
            {
java.lang.Character.UnicodeScript[] __Ret = (java.lang.Character.UnicodeScript[])(object)new JObjectArray(values_mid1.CallObject(null)).Elements;
    return __Ret;
            }

            public static java.lang.Character.UnicodeScript valueOf(String arg0)
            {
java.lang.Character.UnicodeScript __Ret = new UnicodeScript(valueOf_mid2.CallObject(null, arg0));
    return __Ret;
            }

            /// <summary>
            /// Maps a code point to its script and wraps the result in a new UnicodeScript proxy.
            /// </summary>
            public static java.lang.Character.UnicodeScript of(int arg0)
            {
java.lang.Character.UnicodeScript __Ret = new UnicodeScript(of_mid3.CallObject(null, arg0));
    return __Ret;
            }

        }

    }
}
