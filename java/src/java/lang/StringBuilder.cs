/*
 * Exposes Java's java.lang.StringBuilder to C# through JNI handles from the Caffeine library. The
 * static constructor looks up the Java class once and resolves each constructor and method it
 * needs, by name and JNI type descriptor, into static fields that all instances share.
 * Constructors pass one resolved constructor handle and their arguments to the
 * AbstractStringBuilder base. Each override forwards this and its arguments to one method handle,
 * choosing CallObject, CallInt, CallChar or CallVoid by the Java return type. Object results come
 * back wrapped in a new StringBuilder, java.lang.String or CharSequenceJNIImpl proxy, so the text
 * itself lives on the Java side.
 */
using System;
using System.Text;
using Caffeine;
using Caffeine.Jni;
using java.io;

namespace java.lang
{
    /// <summary>
    /// Java's mutating methods return the builder they were called on, so each proxy these
    /// overrides return stands for the same Java object as this one. Each proxy is still a new C#
    /// instance and is never reference-equal to this.
    /// </summary>
    public sealed class StringBuilder : AbstractStringBuilder, Serializable, CharSequence
    {
        /// <summary>
        /// Declared new because the base class has a field of the same name. This one holds the
        /// handle for java/lang/StringBuilder, and both the JClass property and every lookup below
        /// read it rather than the base field.
        /// </summary>
        new static internal JClass clazz;
        /// <summary>
        /// Constructor handles in resolution order: 0 takes a CharSequence, 1 a String, 2 an int
        /// capacity and 3 no arguments.
        /// </summary>
        internal static JConstructor ctor0, ctor1, ctor2, ctor3;
        /// <summary>
        /// Also hides a base field of the same name, so toString below resolves against
        /// StringBuilder's own toString.
        /// </summary>
        new internal static JMethod toString_mid0;
        /// <summary>
        /// Many Java overloads appear twice, once returning AbstractStringBuilder or Appendable and
        /// once returning StringBuilder. A JNI descriptor includes the return type, and Java keeps
        /// a bridge method for each covariant return. The overrides below call the variants that
        /// return StringBuilder.
        /// </summary>
        internal static JMethod append_mid1, append_mid2, append_mid3, append_mid4, append_mid5, append_mid6, append_mid7, append_mid8, append_mid9, append_mid10, append_mid11, append_mid12, append_mid13, append_mid14, append_mid15, append_mid16, append_mid17, append_mid18, append_mid19, append_mid20, append_mid21, append_mid22, append_mid23, append_mid24, append_mid25, append_mid26, append_mid27, append_mid28, append_mid29, indexOf_mid30, indexOf_mid31, charAt_mid32, codePointAt_mid33, codePointBefore_mid34, codePointCount_mid35, getChars_mid36, lastIndexOf_mid37, lastIndexOf_mid38, length_mid39, offsetByCodePoints_mid40, replace_mid41, replace_mid42, subSequence_mid43, substring_mid44, substring_mid45, appendCodePoint_mid46, appendCodePoint_mid47, capacity_mid48, delete_mid49, delete_mid50, deleteCharAt_mid51, deleteCharAt_mid52, ensureCapacity_mid53, insert_mid54, insert_mid55, insert_mid56, insert_mid57, insert_mid58, insert_mid59, insert_mid60, insert_mid61, insert_mid62, insert_mid63, insert_mid64, insert_mid65, insert_mid66, insert_mid67, insert_mid68, insert_mid69, insert_mid70, insert_mid71, insert_mid72, insert_mid73, insert_mid74, insert_mid75, insert_mid76, insert_mid77, reverse_mid78, reverse_mid79, setCharAt_mid80, setLength_mid81, trimToSize_mid82;
        static StringBuilder()
        {
            // JNI expects the slash-separated internal class name, not the dotted Java name.
            clazz = JClass.ForName("java/lang/StringBuilder");
            ctor0 = clazz.GetConstructor("(Ljava/lang/CharSequence;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("(I)V");
            ctor3 = clazz.GetConstructor("()V");
            toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            append_mid1 = clazz.GetMethod("append", "(J)Ljava/lang/AbstractStringBuilder;");
            append_mid2 = clazz.GetMethod("append", "(I)Ljava/lang/AbstractStringBuilder;");
            append_mid3 = clazz.GetMethod("append", "(C)Ljava/lang/AbstractStringBuilder;");
            append_mid4 = clazz.GetMethod("append", "(Z)Ljava/lang/AbstractStringBuilder;");
            append_mid5 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/AbstractStringBuilder;");
            append_mid6 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
            append_mid7 = clazz.GetMethod("append", "(D)Ljava/lang/AbstractStringBuilder;");
            append_mid8 = clazz.GetMethod("append", "(F)Ljava/lang/AbstractStringBuilder;");
            append_mid9 = clazz.GetMethod("append", "(Ljava/lang/StringBuffer;)Ljava/lang/AbstractStringBuilder;");
            append_mid10 = clazz.GetMethod("append", "(Ljava/lang/String;)Ljava/lang/AbstractStringBuilder;");
            append_mid11 = clazz.GetMethod("append", "(Ljava/lang/Object;)Ljava/lang/AbstractStringBuilder;");
            append_mid12 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
            append_mid13 = clazz.GetMethod("append", "([CII)Ljava/lang/AbstractStringBuilder;");
            append_mid14 = clazz.GetMethod("append", "([C)Ljava/lang/AbstractStringBuilder;");
            append_mid15 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
            append_mid16 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/AbstractStringBuilder;");
            // From this point the append handles return StringBuilder, and these are the ones the
            // append overrides call.
            append_mid17 = clazz.GetMethod("append", "([C)Ljava/lang/StringBuilder;");
            append_mid18 = clazz.GetMethod("append", "([CII)Ljava/lang/StringBuilder;");
            append_mid19 = clazz.GetMethod("append", "(Z)Ljava/lang/StringBuilder;");
            append_mid20 = clazz.GetMethod("append", "(Ljava/lang/StringBuffer;)Ljava/lang/StringBuilder;");
            append_mid21 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/StringBuilder;");
            append_mid22 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/StringBuilder;");
            append_mid23 = clazz.GetMethod("append", "(F)Ljava/lang/StringBuilder;");
            append_mid24 = clazz.GetMethod("append", "(Ljava/lang/String;)Ljava/lang/StringBuilder;");
            append_mid25 = clazz.GetMethod("append", "(Ljava/lang/Object;)Ljava/lang/StringBuilder;");
            append_mid26 = clazz.GetMethod("append", "(D)Ljava/lang/StringBuilder;");
            append_mid27 = clazz.GetMethod("append", "(C)Ljava/lang/StringBuilder;");
            append_mid28 = clazz.GetMethod("append", "(I)Ljava/lang/StringBuilder;");
            append_mid29 = clazz.GetMethod("append", "(J)Ljava/lang/StringBuilder;");
            // These indexOf forms return -1 on a miss, and the int argument in the two-argument
            // form is the index where the search starts.
            indexOf_mid30 = clazz.GetMethod("indexOf", "(Ljava/lang/String;I)I");
            indexOf_mid31 = clazz.GetMethod("indexOf", "(Ljava/lang/String;)I");
            charAt_mid32 = clazz.GetMethod("charAt", "(I)C");
            codePointAt_mid33 = clazz.GetMethod("codePointAt", "(I)I");
            codePointBefore_mid34 = clazz.GetMethod("codePointBefore", "(I)I");
            codePointCount_mid35 = clazz.GetMethod("codePointCount", "(II)I");
            getChars_mid36 = clazz.GetMethod("getChars", "(II[CI)V");
            lastIndexOf_mid37 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/String;I)I");
            lastIndexOf_mid38 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/String;)I");
            length_mid39 = clazz.GetMethod("length", "()I");
            offsetByCodePoints_mid40 = clazz.GetMethod("offsetByCodePoints", "(II)I");
            // Same parameters and different return types, so these are two distinct JNI methods;
            // only the StringBuilder one is called below.
            replace_mid41 = clazz.GetMethod("replace", "(IILjava/lang/String;)Ljava/lang/AbstractStringBuilder;");
            replace_mid42 = clazz.GetMethod("replace", "(IILjava/lang/String;)Ljava/lang/StringBuilder;");
            subSequence_mid43 = clazz.GetMethod("subSequence", "(II)Ljava/lang/CharSequence;");
            substring_mid44 = clazz.GetMethod("substring", "(I)Ljava/lang/String;");
            substring_mid45 = clazz.GetMethod("substring", "(II)Ljava/lang/String;");
            appendCodePoint_mid46 = clazz.GetMethod("appendCodePoint", "(I)Ljava/lang/AbstractStringBuilder;");
            appendCodePoint_mid47 = clazz.GetMethod("appendCodePoint", "(I)Ljava/lang/StringBuilder;");
            capacity_mid48 = clazz.GetMethod("capacity", "()I");
            delete_mid49 = clazz.GetMethod("delete", "(II)Ljava/lang/AbstractStringBuilder;");
            delete_mid50 = clazz.GetMethod("delete", "(II)Ljava/lang/StringBuilder;");
            deleteCharAt_mid51 = clazz.GetMethod("deleteCharAt", "(I)Ljava/lang/AbstractStringBuilder;");
            deleteCharAt_mid52 = clazz.GetMethod("deleteCharAt", "(I)Ljava/lang/StringBuilder;");
            ensureCapacity_mid53 = clazz.GetMethod("ensureCapacity", "(I)V");
            insert_mid54 = clazz.GetMethod("insert", "(IJ)Ljava/lang/AbstractStringBuilder;");
            insert_mid55 = clazz.GetMethod("insert", "(I[CII)Ljava/lang/StringBuilder;");
            insert_mid56 = clazz.GetMethod("insert", "(IC)Ljava/lang/StringBuilder;");
            insert_mid57 = clazz.GetMethod("insert", "(II)Ljava/lang/StringBuilder;");
            insert_mid58 = clazz.GetMethod("insert", "(IJ)Ljava/lang/StringBuilder;");
            insert_mid59 = clazz.GetMethod("insert", "(IF)Ljava/lang/StringBuilder;");
            insert_mid60 = clazz.GetMethod("insert", "(I[C)Ljava/lang/StringBuilder;");
            insert_mid61 = clazz.GetMethod("insert", "(ILjava/lang/String;)Ljava/lang/StringBuilder;");
            insert_mid62 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;)Ljava/lang/StringBuilder;");
            insert_mid63 = clazz.GetMethod("insert", "(ILjava/lang/Object;)Ljava/lang/StringBuilder;");
            insert_mid64 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;II)Ljava/lang/StringBuilder;");
            insert_mid65 = clazz.GetMethod("insert", "(IZ)Ljava/lang/StringBuilder;");
            insert_mid66 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;II)Ljava/lang/AbstractStringBuilder;");
            insert_mid67 = clazz.GetMethod("insert", "(IZ)Ljava/lang/AbstractStringBuilder;");
            insert_mid68 = clazz.GetMethod("insert", "(IC)Ljava/lang/AbstractStringBuilder;");
            insert_mid69 = clazz.GetMethod("insert", "(II)Ljava/lang/AbstractStringBuilder;");
            insert_mid70 = clazz.GetMethod("insert", "(ILjava/lang/String;)Ljava/lang/AbstractStringBuilder;");
            insert_mid71 = clazz.GetMethod("insert", "(ILjava/lang/Object;)Ljava/lang/AbstractStringBuilder;");
            insert_mid72 = clazz.GetMethod("insert", "(I[CII)Ljava/lang/AbstractStringBuilder;");
            insert_mid73 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;)Ljava/lang/AbstractStringBuilder;");
            insert_mid74 = clazz.GetMethod("insert", "(I[C)Ljava/lang/AbstractStringBuilder;");
            insert_mid75 = clazz.GetMethod("insert", "(ID)Ljava/lang/StringBuilder;");
            insert_mid76 = clazz.GetMethod("insert", "(ID)Ljava/lang/AbstractStringBuilder;");
            insert_mid77 = clazz.GetMethod("insert", "(IF)Ljava/lang/AbstractStringBuilder;");
            reverse_mid78 = clazz.GetMethod("reverse", "()Ljava/lang/AbstractStringBuilder;");
            reverse_mid79 = clazz.GetMethod("reverse", "()Ljava/lang/StringBuilder;");
            setCharAt_mid80 = clazz.GetMethod("setCharAt", "(IC)V");
            setLength_mid81 = clazz.GetMethod("setLength", "(I)V");
            trimToSize_mid82 = clazz.GetMethod("trimToSize", "()V");
        }
        /// <summary>
        /// Creates a new Java builder whose initial contents are the characters of arg0.
        /// </summary>
        public StringBuilder(CharSequence arg0)
            : base(ctor0, arg0)
        {
        }
        public StringBuilder(String arg0)
            : base(ctor1, arg0)
        {
        }
        /// <summary>
        /// arg0 is an initial capacity in chars, not content, and the Java builder starts empty.
        /// </summary>
        public StringBuilder(Int32 arg0)
            : base(ctor2, arg0)
        {
        }
        /// <summary>
        /// Creates an empty Java builder with Java's default capacity of 16 chars.
        /// </summary>
        public StringBuilder()
            : base(ctor3)
        {
        }
        /// <summary>
        /// Hands any resolved constructor handle and its argument list to the base class, which
        /// performs the Java construction.
        /// </summary>
        protected StringBuilder(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps an existing Java object instead of constructing a new Java builder.
        /// </summary>
        public StringBuilder(JObject other) : base(other) { }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        /// <summary>
        /// Java copies the current contents into a new string, so later changes to the builder do
        /// not alter the returned value.
        /// </summary>
        public override String toString()
        {
            java.lang.String __ret = new java.lang.String(toString_mid0.CallObject(this));
            return __ret;
        }
        public override AbstractStringBuilder append(char[] arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid17.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Here arg1 is a start offset into arg0 and arg2 is a count, not an end index. For
        /// example, {'h','e','l','l','o'} with 1 and 3 appends "ell".
        /// </summary>
        public override AbstractStringBuilder append(char[] arg0, Int32 arg1, Int32 arg2)
        {
            StringBuilder __ret = new StringBuilder(append_mid18.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }
        /// <summary>
        /// Appends the text true or false.
        /// </summary>
        public override AbstractStringBuilder append(bool arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid19.CallObject(this, arg0));
            return __ret;
        }
        public override AbstractStringBuilder append(StringBuffer arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid20.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Declared to return Appendable to match the base signature, but it calls the
        /// StringBuilder-returning descriptor and yields a StringBuilder proxy.
        /// </summary>
        public override Appendable append(CharSequence arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid21.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Here arg2 is an exclusive end index, unlike the char-array overload, so "hello" with 1
        /// and 3 appends "el".
        /// </summary>
        public override Appendable append(CharSequence arg0, Int32 arg1, Int32 arg2)
        {
            StringBuilder __ret = new StringBuilder(append_mid22.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }
        /// <summary>
        /// Java formats the value with Float.toString, so 1.0f appends "1.0".
        /// </summary>
        public override AbstractStringBuilder append(Single arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid23.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// On the Java side, a null string appends the four characters of null.
        /// </summary>
        public override AbstractStringBuilder append(String arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid24.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Java appends String.valueOf(arg0), which is the object's toString result or null.
        /// </summary>
        public override AbstractStringBuilder append(Object arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid25.CallObject(this, arg0));
            return __ret;
        }
        public override AbstractStringBuilder append(double arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid26.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Appends one UTF-16 unit.
        /// </summary>
        public override Appendable append(Char arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid27.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Appends decimal digits: -42 adds three chars.
        /// </summary>
        public override AbstractStringBuilder append(Int32 arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid28.CallObject(this, arg0));
            return __ret;
        }
        public override AbstractStringBuilder append(Int64 arg0)
        {
            StringBuilder __ret = new StringBuilder(append_mid29.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Searches forward from index arg1. For "abcabc", searching "bc" from 2 returns 4.
        /// </summary>
        public override Int32 indexOf(String arg0, Int32 arg1)
        {
            Int32 __ret = indexOf_mid30.CallInt(this, arg0, arg1);
            return __ret;
        }
        /// <summary>
        /// Searches from index 0, so "abcabc" with "bc" gives 1.
        /// </summary>
        public override Int32 indexOf(String arg0)
        {
            Int32 __ret = indexOf_mid31.CallInt(this, arg0);
            return __ret;
        }
        /// <summary>
        /// Returns one UTF-16 unit, so an index inside a surrogate pair gives half of it. Valid
        /// indices run from 0 to length() - 1.
        /// </summary>
        public override Char charAt(Int32 arg0)
        {
            Char __ret = charAt_mid32.CallChar(this, arg0);
            return __ret;
        }
        /// <summary>
        /// For a builder holding 'a' and then U+1F600 as a surrogate pair, index 1 returns 0x1F600
        /// and index 2 returns only the low surrogate.
        /// </summary>
        public override Int32 codePointAt(Int32 arg0)
        {
            Int32 __ret = codePointAt_mid33.CallInt(this, arg0);
            return __ret;
        }
        /// <summary>
        /// Looks at the unit or pair ending just before arg0. For the same 'a' plus U+1F600
        /// builder, arg0 = 3 returns 0x1F600.
        /// </summary>
        public override Int32 codePointBefore(Int32 arg0)
        {
            Int32 __ret = codePointBefore_mid34.CallInt(this, arg0);
            return __ret;
        }
        /// <summary>
        /// Counts code points in the range arg0 to arg1 - 1. For the 'a' plus U+1F600 builder, (0,
        /// 3) returns 2 although length() is 3.
        /// </summary>
        public override Int32 codePointCount(Int32 arg0, Int32 arg1)
        {
            Int32 __ret = codePointCount_mid35.CallInt(this, arg0, arg1);
            return __ret;
        }
        /// <summary>
        /// Copies chars arg0 to arg1 - 1 into arg2, starting at arg3. arg2 must hold at least arg3
        /// + (arg1 - arg0) elements.
        /// </summary>
        public override void getChars(Int32 arg0, Int32 arg1, Char[] arg2, Int32 arg3)
        {
            getChars_mid36.CallVoid(this, arg0, arg1, arg2, arg3);
        }
        /// <summary>
        /// Searches backward from no later than arg1. For "abcabc", "bc" with 3 returns 1.
        /// </summary>
        public override Int32 lastIndexOf(String arg0, Int32 arg1)
        {
            Int32 __ret = lastIndexOf_mid37.CallInt(this, arg0, arg1);
            return __ret;
        }
        /// <summary>
        /// Searches from the end, so "abcabc" with "bc" returns 4.
        /// </summary>
        public override Int32 lastIndexOf(String arg0)
        {
            Int32 __ret = lastIndexOf_mid38.CallInt(this, arg0);
            return __ret;
        }
        /// <summary>
        /// Counts UTF-16 units, not code points.
        /// </summary>
        public override Int32 length()
        {
            Int32 __ret = length_mid39.CallInt(this);
            return __ret;
        }
        /// <summary>
        /// Returns the char index that lies arg1 code points after arg0. For the 'a' plus U+1F600
        /// builder, (0, 2) returns 3.
        /// </summary>
        public override Int32 offsetByCodePoints(Int32 arg0, Int32 arg1)
        {
            Int32 __ret = offsetByCodePoints_mid40.CallInt(this, arg0, arg1);
            return __ret;
        }
        /// <summary>
        /// Replaces chars arg0 to arg1 - 1 with arg2, and an arg1 past the end is treated as
        /// length(). For example, "hello" with (1, 3, "XY") becomes "hXYlo".
        /// </summary>
        public override AbstractStringBuilder replace(Int32 arg0, Int32 arg1, String arg2)
        {
            StringBuilder __ret = new StringBuilder(replace_mid42.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }
        /// <summary>
        /// CharSequence is an interface, so the Java result is wrapped in CharSequenceJNIImpl
        /// rather than a class proxy.
        /// </summary>
        public override CharSequence subSequence(Int32 arg0, Int32 arg1)
        {
            CharSequenceJNIImpl __ret = new CharSequenceJNIImpl(subSequence_mid43.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override String substring(Int32 arg0)
        {
            java.lang.String __ret = new java.lang.String(substring_mid44.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Uses an exclusive end, so "hello" with (1, 3) returns "el".
        /// </summary>
        public override String substring(Int32 arg0, Int32 arg1)
        {
            java.lang.String __ret = new java.lang.String(substring_mid45.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// A supplementary code point such as 0x1F600 appends a surrogate pair, so length() grows
        /// by 2.
        /// </summary>
        public override AbstractStringBuilder appendCodePoint(Int32 arg0)
        {
            StringBuilder __ret = new StringBuilder(appendCodePoint_mid47.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Reports allocated storage, which is at least length() and grows as content is added.
        /// </summary>
        public override Int32 capacity()
        {
            Int32 __ret = capacity_mid48.CallInt(this);
            return __ret;
        }
        /// <summary>
        /// Removes chars arg0 to arg1 - 1, and an arg1 past the end is treated as length(). For
        /// example, "hello" with (1, 3) becomes "hlo" and with (1, 99) becomes "h".
        /// </summary>
        public override AbstractStringBuilder delete(Int32 arg0, Int32 arg1)
        {
            StringBuilder __ret = new StringBuilder(delete_mid50.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// Removes one UTF-16 unit, so at a surrogate pair it leaves the other half behind.
        /// </summary>
        public override AbstractStringBuilder deleteCharAt(Int32 arg0)
        {
            StringBuilder __ret = new StringBuilder(deleteCharAt_mid52.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Grows storage so capacity() is at least arg0, and a non-positive arg0 does nothing.
        /// </summary>
        public override void ensureCapacity(Int32 arg0)
        {
            ensureCapacity_mid53.CallVoid(this, arg0);
        }
        /// <summary>
        /// arg0 is the insertion index, arg2 is an offset into arg1 and arg3 is a count. For
        /// example, inserting {'x','y','z'} at 1 with (1, 2) into "ab" gives "ayzb".
        /// </summary>
        public override AbstractStringBuilder insert(Int32 arg0, Char[] arg1, Int32 arg2, Int32 arg3)
        {
            StringBuilder __ret = new StringBuilder(insert_mid55.CallObject(this, arg0, arg1, arg2, arg3));
            return __ret;
        }
        /// <summary>
        /// "abc" with arg0 = 2 and 'x' becomes "abxc", and arg0 may equal length() to insert at the
        /// end.
        /// </summary>
        public override AbstractStringBuilder insert(Int32 arg0, Char arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid56.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// Inserts the decimal text of arg1, not a char with that code, so (0, 65) puts "65" at the
        /// front.
        /// </summary>
        public override AbstractStringBuilder insert(Int32 arg0, Int32 arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid57.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override AbstractStringBuilder insert(Int32 arg0, Int64 arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid58.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override AbstractStringBuilder insert(Int32 arg0, Single arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid59.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override AbstractStringBuilder insert(Int32 arg0, Char[] arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid60.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override AbstractStringBuilder insert(Int32 arg0, String arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid61.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override AbstractStringBuilder insert(Int32 arg0, CharSequence arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid62.CallObject(this, arg0, arg1));
            return __ret;
        }
        public override AbstractStringBuilder insert(Int32 arg0, Object arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid63.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// Unlike the char-array form, arg2 and arg3 are a start and an exclusive end in arg1. For
        /// example, (1, "hello", 1, 3) into "ab" gives "aelb".
        /// </summary>
        public override AbstractStringBuilder insert(Int32 arg0, CharSequence arg1, Int32 arg2, Int32 arg3)
        {
            StringBuilder __ret = new StringBuilder(insert_mid64.CallObject(this, arg0, arg1, arg2, arg3));
            return __ret;
        }
        public override AbstractStringBuilder insert(Int32 arg0, bool arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid65.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// Java formats the value with Double.toString, so 2.5 inserts "2.5".
        /// </summary>
        public override AbstractStringBuilder insert(Int32 arg0, double arg1)
        {
            StringBuilder __ret = new StringBuilder(insert_mid75.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// Reverses in place but keeps each surrogate pair in order, so a code point outside the
        /// Basic Multilingual Plane stays intact.
        /// </summary>
        public override AbstractStringBuilder reverse()
        {
            StringBuilder __ret = new StringBuilder(reverse_mid79.CallObject(this));
            return __ret;
        }
        /// <summary>
        /// Overwrites one char in place, and arg0 must be below length().
        /// </summary>
        public override void setCharAt(Int32 arg0, Char arg1)
        {
            setCharAt_mid80.CallVoid(this, arg0, arg1);
        }
        public override void setLength(Int32 arg0)
        {
            setLength_mid81.CallVoid(this, arg0);
        }
        /// <summary>
        /// May lower capacity() toward length(), and the contents do not change.
        /// </summary>
        public override void trimToSize()
        {
            trimToSize_mid82.CallVoid(this);
        }
    }
}
