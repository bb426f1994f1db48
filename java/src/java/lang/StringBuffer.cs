/*
 * Exposes the JVM class java.lang.StringBuffer to C# by forwarding its constructors and methods
 * across JNI through the Caffeine.Jni bindings. The static constructor looks up the Java class
 * once and resolves a constructor or method handle for each JNI signature it needs. These handles
 * are kept in static readonly fields that all instances share. Each public constructor passes one
 * constructor handle to the base wrapper, and each override invokes the matching method handle on
 * the wrapped Java object with its arguments unchanged. Results come back as primitives, or as
 * object references that are wrapped again in a new C# String, StringBuffer or
 * CharSequenceJNIImpl.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang {
    /// <summary>
    /// C# proxy that declares no instance fields of its own, so length, capacity and content are
    /// read from the JVM on each call.
    /// </summary>
    public sealed class StringBuffer : java.lang.AbstractStringBuilder, java.io.Serializable, java.lang.CharSequence {
        /// <summary>
        /// Class handle resolved once in the static constructor; every constructor and method
        /// handle below is looked up from it.
        /// </summary>
        private static readonly JClass clazz;
        public static JClass JClass { get { return clazz; } }

        /// <summary>
        /// Constructor handles, in order: CharSequence, String, int capacity, no arguments; each
        /// public constructor below uses exactly one of them.
        /// </summary>
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        /// <summary>
        /// Method handles, one per JNI signature. A Java class can hold several methods with the
        /// same name and parameters that differ only in return type, such as the covariant-return
        /// bridges for AbstractStringBuilder and Appendable. That is why one parameter list can
        /// appear up to three times here; the numeric suffix only keeps the field names distinct.
        /// </summary>
        private static readonly JMethod toString_mid0;
        private static readonly JMethod append_mid1;
        private static readonly JMethod append_mid2;
        private static readonly JMethod append_mid3;
        private static readonly JMethod append_mid4;
        private static readonly JMethod append_mid5;
        private static readonly JMethod append_mid6;
        private static readonly JMethod append_mid7;
        private static readonly JMethod append_mid8;
        private static readonly JMethod append_mid9;
        private static readonly JMethod append_mid10;
        private static readonly JMethod append_mid11;
        private static readonly JMethod append_mid12;
        private static readonly JMethod append_mid13;
        private static readonly JMethod append_mid14;
        private static readonly JMethod append_mid15;
        private static readonly JMethod append_mid16;
        private static readonly JMethod append_mid17;
        private static readonly JMethod append_mid18;
        private static readonly JMethod append_mid19;
        private static readonly JMethod append_mid20;
        private static readonly JMethod append_mid21;
        private static readonly JMethod append_mid22;
        private static readonly JMethod append_mid23;
        private static readonly JMethod append_mid24;
        private static readonly JMethod append_mid25;
        private static readonly JMethod append_mid26;
        private static readonly JMethod append_mid27;
        private static readonly JMethod append_mid28;
        private static readonly JMethod append_mid29;
        private static readonly JMethod indexOf_mid30;
        private static readonly JMethod indexOf_mid31;
        private static readonly JMethod charAt_mid32;
        private static readonly JMethod codePointAt_mid33;
        private static readonly JMethod codePointBefore_mid34;
        private static readonly JMethod codePointCount_mid35;
        private static readonly JMethod getChars_mid36;
        private static readonly JMethod lastIndexOf_mid37;
        private static readonly JMethod lastIndexOf_mid38;
        private static readonly JMethod length_mid39;
        private static readonly JMethod offsetByCodePoints_mid40;
        private static readonly JMethod replace_mid41;
        private static readonly JMethod replace_mid42;
        private static readonly JMethod subSequence_mid43;
        private static readonly JMethod substring_mid44;
        private static readonly JMethod substring_mid45;
        private static readonly JMethod appendCodePoint_mid46;
        private static readonly JMethod appendCodePoint_mid47;
        private static readonly JMethod capacity_mid48;
        private static readonly JMethod delete_mid49;
        private static readonly JMethod delete_mid50;
        private static readonly JMethod deleteCharAt_mid51;
        private static readonly JMethod deleteCharAt_mid52;
        private static readonly JMethod ensureCapacity_mid53;
        private static readonly JMethod insert_mid54;
        private static readonly JMethod insert_mid55;
        private static readonly JMethod insert_mid56;
        private static readonly JMethod insert_mid57;
        private static readonly JMethod insert_mid58;
        private static readonly JMethod insert_mid59;
        private static readonly JMethod insert_mid60;
        private static readonly JMethod insert_mid61;
        private static readonly JMethod insert_mid62;
        private static readonly JMethod insert_mid63;
        private static readonly JMethod insert_mid64;
        private static readonly JMethod insert_mid65;
        private static readonly JMethod insert_mid66;
        private static readonly JMethod insert_mid67;
        private static readonly JMethod insert_mid68;
        private static readonly JMethod insert_mid69;
        private static readonly JMethod insert_mid70;
        private static readonly JMethod insert_mid71;
        private static readonly JMethod insert_mid72;
        private static readonly JMethod insert_mid73;
        private static readonly JMethod insert_mid74;
        private static readonly JMethod insert_mid75;
        private static readonly JMethod insert_mid76;
        private static readonly JMethod insert_mid77;
        private static readonly JMethod reverse_mid78;
        private static readonly JMethod reverse_mid79;
        private static readonly JMethod setCharAt_mid80;
        private static readonly JMethod setLength_mid81;
        private static readonly JMethod trimToSize_mid82;

        /// <summary>
        /// Runs once, before the first constructor or static member access, so the handles used in
        /// the constructor initializers below are set by the time base(...) receives them. The
        /// class lookup must come first because every later lookup goes through clazz.
        /// </summary>
        static StringBuffer() {
            clazz = JClass.ForName("java/lang/StringBuffer");
            ctor0 = clazz.GetConstructor("(Ljava/lang/CharSequence;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("(I)V");
            ctor3 = clazz.GetConstructor("()V");
            toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            // Each append signature is resolved separately per return type, so (F) is looked up
            // once returning AbstractStringBuilder and once returning StringBuffer. The overrides
            // below call the variants whose descriptors return StringBuffer.
            append_mid1 = clazz.GetMethod("append", "(F)Ljava/lang/AbstractStringBuilder;");
            append_mid2 = clazz.GetMethod("append", "(F)Ljava/lang/StringBuffer;");
            append_mid3 = clazz.GetMethod("append", "(D)Ljava/lang/StringBuffer;");
            append_mid4 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
            append_mid5 = clazz.GetMethod("append", "(Ljava/lang/Object;)Ljava/lang/AbstractStringBuilder;");
            append_mid6 = clazz.GetMethod("append", "(C)Ljava/lang/StringBuffer;");
            append_mid7 = clazz.GetMethod("append", "(I)Ljava/lang/StringBuffer;");
            append_mid8 = clazz.GetMethod("append", "(J)Ljava/lang/AbstractStringBuilder;");
            append_mid9 = clazz.GetMethod("append", "(J)Ljava/lang/StringBuffer;");
            append_mid10 = clazz.GetMethod("append", "([C)Ljava/lang/AbstractStringBuilder;");
            append_mid11 = clazz.GetMethod("append", "([CII)Ljava/lang/AbstractStringBuilder;");
            append_mid12 = clazz.GetMethod("append", "(Z)Ljava/lang/AbstractStringBuilder;");
            append_mid13 = clazz.GetMethod("append", "(C)Ljava/lang/AbstractStringBuilder;");
            append_mid14 = clazz.GetMethod("append", "(I)Ljava/lang/AbstractStringBuilder;");
            append_mid15 = clazz.GetMethod("append", "(Ljava/lang/String;)Ljava/lang/AbstractStringBuilder;");
            append_mid16 = clazz.GetMethod("append", "(Ljava/lang/StringBuffer;)Ljava/lang/AbstractStringBuilder;");
            append_mid17 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/AbstractStringBuilder;");
            append_mid18 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/AbstractStringBuilder;");
            append_mid19 = clazz.GetMethod("append", "(Ljava/lang/StringBuffer;)Ljava/lang/StringBuffer;");
            append_mid20 = clazz.GetMethod("append", "(Ljava/lang/String;)Ljava/lang/StringBuffer;");
            append_mid21 = clazz.GetMethod("append", "(Ljava/lang/Object;)Ljava/lang/StringBuffer;");
            append_mid22 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
            append_mid23 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
            append_mid24 = clazz.GetMethod("append", "(D)Ljava/lang/AbstractStringBuilder;");
            append_mid25 = clazz.GetMethod("append", "([C)Ljava/lang/StringBuffer;");
            append_mid26 = clazz.GetMethod("append", "([CII)Ljava/lang/StringBuffer;");
            append_mid27 = clazz.GetMethod("append", "(Z)Ljava/lang/StringBuffer;");
            append_mid28 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/StringBuffer;");
            append_mid29 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/StringBuffer;");
            indexOf_mid30 = clazz.GetMethod("indexOf", "(Ljava/lang/String;)I");
            indexOf_mid31 = clazz.GetMethod("indexOf", "(Ljava/lang/String;I)I");
            charAt_mid32 = clazz.GetMethod("charAt", "(I)C");
            codePointAt_mid33 = clazz.GetMethod("codePointAt", "(I)I");
            codePointBefore_mid34 = clazz.GetMethod("codePointBefore", "(I)I");
            codePointCount_mid35 = clazz.GetMethod("codePointCount", "(II)I");
            // "(II[CI)V" reads as int, int, char array, int, returning void, matching
            // getChars(srcBegin, srcEnd, dst, dstBegin).
            getChars_mid36 = clazz.GetMethod("getChars", "(II[CI)V");
            lastIndexOf_mid37 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/String;I)I");
            lastIndexOf_mid38 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/String;)I");
            length_mid39 = clazz.GetMethod("length", "()I");
            offsetByCodePoints_mid40 = clazz.GetMethod("offsetByCodePoints", "(II)I");
            // replace, like appendCodePoint, delete, deleteCharAt, insert and reverse below, is
            // resolved both with a StringBuffer and with an AbstractStringBuilder return.
            replace_mid41 = clazz.GetMethod("replace", "(IILjava/lang/String;)Ljava/lang/StringBuffer;");
            replace_mid42 = clazz.GetMethod("replace", "(IILjava/lang/String;)Ljava/lang/AbstractStringBuilder;");
            subSequence_mid43 = clazz.GetMethod("subSequence", "(II)Ljava/lang/CharSequence;");
            substring_mid44 = clazz.GetMethod("substring", "(II)Ljava/lang/String;");
            substring_mid45 = clazz.GetMethod("substring", "(I)Ljava/lang/String;");
            appendCodePoint_mid46 = clazz.GetMethod("appendCodePoint", "(I)Ljava/lang/AbstractStringBuilder;");
            appendCodePoint_mid47 = clazz.GetMethod("appendCodePoint", "(I)Ljava/lang/StringBuffer;");
            capacity_mid48 = clazz.GetMethod("capacity", "()I");
            delete_mid49 = clazz.GetMethod("delete", "(II)Ljava/lang/AbstractStringBuilder;");
            delete_mid50 = clazz.GetMethod("delete", "(II)Ljava/lang/StringBuffer;");
            deleteCharAt_mid51 = clazz.GetMethod("deleteCharAt", "(I)Ljava/lang/AbstractStringBuilder;");
            deleteCharAt_mid52 = clazz.GetMethod("deleteCharAt", "(I)Ljava/lang/StringBuffer;");
            ensureCapacity_mid53 = clazz.GetMethod("ensureCapacity", "(I)V");
            insert_mid54 = clazz.GetMethod("insert", "(ILjava/lang/String;)Ljava/lang/AbstractStringBuilder;");
            insert_mid55 = clazz.GetMethod("insert", "(ILjava/lang/Object;)Ljava/lang/AbstractStringBuilder;");
            insert_mid56 = clazz.GetMethod("insert", "(I[C)Ljava/lang/AbstractStringBuilder;");
            insert_mid57 = clazz.GetMethod("insert", "(I[CII)Ljava/lang/AbstractStringBuilder;");
            insert_mid58 = clazz.GetMethod("insert", "(IJ)Ljava/lang/StringBuffer;");
            insert_mid59 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;II)Ljava/lang/StringBuffer;");
            insert_mid60 = clazz.GetMethod("insert", "(IZ)Ljava/lang/StringBuffer;");
            insert_mid61 = clazz.GetMethod("insert", "(IC)Ljava/lang/StringBuffer;");
            insert_mid62 = clazz.GetMethod("insert", "(II)Ljava/lang/StringBuffer;");
            insert_mid63 = clazz.GetMethod("insert", "(IF)Ljava/lang/StringBuffer;");
            insert_mid64 = clazz.GetMethod("insert", "(ID)Ljava/lang/StringBuffer;");
            insert_mid65 = clazz.GetMethod("insert", "(I[CII)Ljava/lang/StringBuffer;");
            insert_mid66 = clazz.GetMethod("insert", "(ILjava/lang/Object;)Ljava/lang/StringBuffer;");
            insert_mid67 = clazz.GetMethod("insert", "(ILjava/lang/String;)Ljava/lang/StringBuffer;");
            insert_mid68 = clazz.GetMethod("insert", "(I[C)Ljava/lang/StringBuffer;");
            insert_mid69 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;)Ljava/lang/StringBuffer;");
            insert_mid70 = clazz.GetMethod("insert", "(IJ)Ljava/lang/AbstractStringBuilder;");
            insert_mid71 = clazz.GetMethod("insert", "(II)Ljava/lang/AbstractStringBuilder;");
            insert_mid72 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;II)Ljava/lang/AbstractStringBuilder;");
            insert_mid73 = clazz.GetMethod("insert", "(IZ)Ljava/lang/AbstractStringBuilder;");
            insert_mid74 = clazz.GetMethod("insert", "(IC)Ljava/lang/AbstractStringBuilder;");
            insert_mid75 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;)Ljava/lang/AbstractStringBuilder;");
            insert_mid76 = clazz.GetMethod("insert", "(ID)Ljava/lang/AbstractStringBuilder;");
            insert_mid77 = clazz.GetMethod("insert", "(IF)Ljava/lang/AbstractStringBuilder;");
            reverse_mid78 = clazz.GetMethod("reverse", "()Ljava/lang/StringBuffer;");
            reverse_mid79 = clazz.GetMethod("reverse", "()Ljava/lang/AbstractStringBuilder;");
            setCharAt_mid80 = clazz.GetMethod("setCharAt", "(IC)V");
            setLength_mid81 = clazz.GetMethod("setLength", "(I)V");
            trimToSize_mid82 = clazz.GetMethod("trimToSize", "()V");
        }

        /// <summary>
        /// In Java the new buffer starts with a copy of the sequence's characters, and its capacity
        /// is that length plus 16.
        /// </summary>
        public StringBuffer(java.lang.CharSequence arg0) : base(ctor0, arg0) {}
        public StringBuffer(java.lang.String arg0) : base(ctor1, arg0) {}
        /// <summary>
        /// The int is the initial capacity, not content: new StringBuffer(5) is empty with capacity
        /// 5. In Java a negative value raises NegativeArraySizeException.
        /// </summary>
        public StringBuffer(int arg0) : base(ctor2, arg0) {}
        /// <summary>
        /// Java gives an empty buffer with capacity 16.
        /// </summary>
        public StringBuffer() : base(ctor3) {}

        /// <summary>
        /// Accepts any constructor handle with an arbitrary argument list; both are passed to the
        /// base wrapper unchanged.
        /// </summary>
        protected StringBuffer(JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Wraps an existing Java reference instead of creating a Java object; every override that
        /// returns a StringBuffer uses this to wrap the JNI result.
        /// </summary>
        public StringBuffer(JObject other) : base(other) {}

        /// <summary>
        /// Java Strings are immutable, so later changes to this buffer do not show in the returned
        /// string.
        /// </summary>
        public override java.lang.String toString() {
            return new java.lang.String(toString_mid0.CallObject(this));
        }

        /// <summary>
        /// Java's append returns the receiver, so the result and this proxy denote the same Java
        /// buffer, yet the C# result is a new wrapper and object.ReferenceEquals between them is
        /// false. Chained calls such as sb.append(1).append(2) still edit one buffer. Example: 1.5f
        /// adds the text "1.5".
        /// </summary>
        public override java.lang.AbstractStringBuilder append(float arg0) {
            return new java.lang.StringBuffer(append_mid2.CallObject(this, arg0));
        }

        public override java.lang.AbstractStringBuilder append(double arg0) {
            return new java.lang.StringBuffer(append_mid3.CallObject(this, arg0));
        }

        /// <summary>
        /// The C# return type is Appendable, but the call uses the descriptor returning
        /// StringBuffer and wraps the result as a StringBuffer.
        /// </summary>
        public override java.lang.Appendable append(char arg0) {
            return new java.lang.StringBuffer(append_mid6.CallObject(this, arg0));
        }

        /// <summary>
        /// Appends the decimal text, so -42 adds the three characters "-42".
        /// </summary>
        public override java.lang.AbstractStringBuilder append(int arg0) {
            return new java.lang.StringBuffer(append_mid7.CallObject(this, arg0));
        }

        public override java.lang.AbstractStringBuilder append(long arg0) {
            return new java.lang.StringBuffer(append_mid9.CallObject(this, arg0));
        }

        /// <summary>
        /// Java copies the other buffer's characters at the time of the call; a Java null appends
        /// "null".
        /// </summary>
        public override java.lang.AbstractStringBuilder append(java.lang.StringBuffer arg0) {
            return new java.lang.StringBuffer(append_mid19.CallObject(this, arg0));
        }

        public override java.lang.AbstractStringBuilder append(java.lang.String arg0) {
            return new java.lang.StringBuffer(append_mid20.CallObject(this, arg0));
        }

        /// <summary>
        /// Java appends String.valueOf(arg0), so an object adds its toString() text and a Java null
        /// adds "null".
        /// </summary>
        public override java.lang.AbstractStringBuilder append(java.lang.Object arg0) {
            return new java.lang.StringBuffer(append_mid21.CallObject(this, arg0));
        }

        public override java.lang.AbstractStringBuilder append(char[] arg0) {
            return new java.lang.StringBuffer(append_mid25.CallObject(this, arg0));
        }

        /// <summary>
        /// Unlike the CharSequence overload, the two ints are an offset and a count: for the array
        /// h,e,l,l,o, append(arr, 1, 3) adds "ell".
        /// </summary>
        public override java.lang.AbstractStringBuilder append(char[] arg0, int arg1, int arg2) {
            return new java.lang.StringBuffer(append_mid26.CallObject(this, arg0, arg1, arg2));
        }

        /// <summary>
        /// Adds the text "true" or "false".
        /// </summary>
        public override java.lang.AbstractStringBuilder append(bool arg0) {
            return new java.lang.StringBuffer(append_mid27.CallObject(this, arg0));
        }

        public override java.lang.Appendable append(java.lang.CharSequence arg0) {
            return new java.lang.StringBuffer(append_mid28.CallObject(this, arg0));
        }

        /// <summary>
        /// Here the ints are start (inclusive) and end (exclusive), so appending "hello" with 1, 3
        /// adds "el". Java throws IndexOutOfBoundsException when start is negative, start exceeds
        /// end, or end exceeds the sequence length.
        /// </summary>
        public override java.lang.Appendable append(java.lang.CharSequence arg0, int arg1, int arg2) {
            return new java.lang.StringBuffer(append_mid29.CallObject(this, arg0, arg1, arg2));
        }

        /// <summary>
        /// Returns the char index of the first match, or -1 when there is none; "ab" in "xabab"
        /// gives 1.
        /// </summary>
        public override int indexOf(java.lang.String arg0) {
            return indexOf_mid30.CallInt(this, arg0);
        }

        /// <summary>
        /// The search starts at arg1: "ab" in "xabab" from 2 gives 3. Java treats a negative start
        /// as 0, and a start past the end finds no match.
        /// </summary>
        public override int indexOf(java.lang.String arg0, int arg1) {
            return indexOf_mid31.CallInt(this, arg0, arg1);
        }

        /// <summary>
        /// Java throws IndexOutOfBoundsException unless 0 &lt;= arg0 &lt; length().
        /// </summary>
        public override char charAt(int arg0) {
            return charAt_mid32.CallChar(this, arg0);
        }

        /// <summary>
        /// The index counts chars. When it lands on a high surrogate followed by a low one, the
        /// pair is combined into one supplementary code point.
        /// </summary>
        public override int codePointAt(int arg0) {
            return codePointAt_mid33.CallInt(this, arg0);
        }

        /// <summary>
        /// Reads the char before arg0 and combines a low surrogate with the high surrogate before
        /// it; arg0 must be between 1 and length().
        /// </summary>
        public override int codePointBefore(int arg0) {
            return codePointBefore_mid34.CallInt(this, arg0);
        }

        /// <summary>
        /// Counts code points in the char range [arg0, arg1): for "a" followed by a surrogate pair,
        /// length() is 3 but codePointCount(0, 3) is 2.
        /// </summary>
        public override int codePointCount(int arg0, int arg1) {
            return codePointCount_mid35.CallInt(this, arg0, arg1);
        }

        /// <summary>
        /// Copies the buffer's chars in [arg0, arg1) into arg2, starting at index arg3 of arg2.
        /// </summary>
        public override void getChars(int arg0, int arg1, char[] arg2, int arg3) {
            getChars_mid36.CallVoid(this, arg0, arg1, arg2, arg3);
        }

        /// <summary>
        /// Searches backward from arg1: "ab" in "xabab" from 2 gives 1, while from 3 gives 3.
        /// </summary>
        public override int lastIndexOf(java.lang.String arg0, int arg1) {
            return lastIndexOf_mid37.CallInt(this, arg0, arg1);
        }

        /// <summary>
        /// Finds the last match in the whole buffer, or -1; "ab" in "xabab" gives 3.
        /// </summary>
        public override int lastIndexOf(java.lang.String arg0) {
            return lastIndexOf_mid38.CallInt(this, arg0);
        }

        /// <summary>
        /// Number of chars currently held, not code points; it never exceeds capacity().
        /// </summary>
        public override int length() {
            return length_mid39.CallInt(this);
        }

        /// <summary>
        /// Moves arg1 code points from char index arg0 and returns the resulting char index. For
        /// "a" plus a surrogate pair, offsetByCodePoints(0, 2) is 3; a negative arg1 moves
        /// backward.
        /// </summary>
        public override int offsetByCodePoints(int arg0, int arg1) {
            return offsetByCodePoints_mid40.CallInt(this, arg0, arg1);
        }

        /// <summary>
        /// Replaces chars [arg0, arg1) with arg2, with arg1 clamped to length(): "abcdef" with
        /// replace(1, 3, "X") becomes "aXdef".
        /// </summary>
        public override java.lang.AbstractStringBuilder replace(int arg0, int arg1, java.lang.String arg2) {
            return new java.lang.StringBuffer(replace_mid41.CallObject(this, arg0, arg1, arg2));
        }

        /// <summary>
        /// The Java result is typed only as the CharSequence interface, so it is wrapped in
        /// CharSequenceJNIImpl rather than in String or StringBuffer.
        /// </summary>
        public override java.lang.CharSequence subSequence(int arg0, int arg1) {
            return new java.lang.CharSequenceJNIImpl(subSequence_mid43.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Copies [arg0, arg1) into a new String: "abcdef" with (1, 4) gives "bcd".
        /// </summary>
        public override java.lang.String substring(int arg0, int arg1) {
            return new java.lang.String(substring_mid44.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Runs from arg0 to the end, so substring(length()) gives an empty string.
        /// </summary>
        public override java.lang.String substring(int arg0) {
            return new java.lang.String(substring_mid45.CallObject(this, arg0));
        }

        /// <summary>
        /// A code point above 0xFFFF is appended as two chars, so length() grows by 2. Java throws
        /// IllegalArgumentException for an invalid code point.
        /// </summary>
        public override java.lang.AbstractStringBuilder appendCodePoint(int arg0) {
            return new java.lang.StringBuffer(appendCodePoint_mid47.CallObject(this, arg0));
        }

        /// <summary>
        /// Number of chars the buffer can hold before Java reallocates its storage.
        /// </summary>
        public override int capacity() {
            return capacity_mid48.CallInt(this);
        }

        /// <summary>
        /// Removes [arg0, arg1) with arg1 clamped to length(); equal bounds leave the buffer
        /// unchanged. "abcdef" with delete(1, 3) becomes "adef".
        /// </summary>
        public override java.lang.AbstractStringBuilder delete(int arg0, int arg1) {
            return new java.lang.StringBuffer(delete_mid50.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Removes a single char, so deleting at a high surrogate leaves its low surrogate behind.
        /// </summary>
        public override java.lang.AbstractStringBuilder deleteCharAt(int arg0) {
            return new java.lang.StringBuffer(deleteCharAt_mid52.CallObject(this, arg0));
        }

        /// <summary>
        /// Java grows the buffer only when arg0 exceeds capacity(), to the larger of arg0 and twice
        /// the old capacity plus 2: from 16, ensureCapacity(20) gives 34. A zero or negative value
        /// changes nothing.
        /// </summary>
        public override void ensureCapacity(int arg0) {
            ensureCapacity_mid53.CallVoid(this, arg0);
        }

        /// <summary>
        /// arg0 is the insertion offset, from 0 to length(), and the second argument is the value:
        /// "ac" with insert(1, 5L) becomes "a5c". The same order holds for each insert below.
        /// </summary>
        public override java.lang.AbstractStringBuilder insert(int arg0, long arg1) {
            return new java.lang.StringBuffer(insert_mid58.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// The last two ints are start and end within arg1, as in append(CharSequence, int, int):
        /// inserting "hello" with 1, 3 at offset 0 puts "el" at the front.
        /// </summary>
        public override java.lang.AbstractStringBuilder insert(int arg0, java.lang.CharSequence arg1, int arg2, int arg3) {
            return new java.lang.StringBuffer(insert_mid59.CallObject(this, arg0, arg1, arg2, arg3));
        }

        public override java.lang.AbstractStringBuilder insert(int arg0, bool arg1) {
            return new java.lang.StringBuffer(insert_mid60.CallObject(this, arg0, arg1));
        }

        public override java.lang.AbstractStringBuilder insert(int arg0, char arg1) {
            return new java.lang.StringBuffer(insert_mid61.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Both arguments are ints: the first is the offset, and the second is the number whose
        /// decimal text is inserted.
        /// </summary>
        public override java.lang.AbstractStringBuilder insert(int arg0, int arg1) {
            return new java.lang.StringBuffer(insert_mid62.CallObject(this, arg0, arg1));
        }

        public override java.lang.AbstractStringBuilder insert(int arg0, float arg1) {
            return new java.lang.StringBuffer(insert_mid63.CallObject(this, arg0, arg1));
        }

        public override java.lang.AbstractStringBuilder insert(int arg0, double arg1) {
            return new java.lang.StringBuffer(insert_mid64.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Here the trailing ints are an offset into arg1 and a count, unlike the CharSequence form
        /// that takes start and end.
        /// </summary>
        public override java.lang.AbstractStringBuilder insert(int arg0, char[] arg1, int arg2, int arg3) {
            return new java.lang.StringBuffer(insert_mid65.CallObject(this, arg0, arg1, arg2, arg3));
        }

        /// <summary>
        /// Inserts String.valueOf(arg1); a Java null inserts "null".
        /// </summary>
        public override java.lang.AbstractStringBuilder insert(int arg0, java.lang.Object arg1) {
            return new java.lang.StringBuffer(insert_mid66.CallObject(this, arg0, arg1));
        }

        public override java.lang.AbstractStringBuilder insert(int arg0, java.lang.String arg1) {
            return new java.lang.StringBuffer(insert_mid67.CallObject(this, arg0, arg1));
        }

        public override java.lang.AbstractStringBuilder insert(int arg0, char[] arg1) {
            return new java.lang.StringBuffer(insert_mid68.CallObject(this, arg0, arg1));
        }

        public override java.lang.AbstractStringBuilder insert(int arg0, java.lang.CharSequence arg1) {
            return new java.lang.StringBuffer(insert_mid69.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Reverses the buffer in place and returns the same Java buffer in a new wrapper.
        /// Surrogate pairs keep their inner order, so each supplementary character survives.
        /// </summary>
        public override java.lang.AbstractStringBuilder reverse() {
            return new java.lang.StringBuffer(reverse_mid78.CallObject(this));
        }

        /// <summary>
        /// Overwrites one char without changing length(); Java requires 0 &lt;= arg0 &lt; length().
        /// </summary>
        public override void setCharAt(int arg0, char arg1) {
            setCharAt_mid80.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// A shorter length truncates and a longer one pads with '\0' chars, so "ab" with
        /// setLength(4) ends in two '\0'. A negative value makes Java throw
        /// IndexOutOfBoundsException.
        /// </summary>
        public override void setLength(int arg0) {
            setLength_mid81.CallVoid(this, arg0);
        }

        /// <summary>
        /// Java may shrink capacity() toward length(), but it is also allowed to leave capacity
        /// unchanged.
        /// </summary>
        public override void trimToSize() {
            trimToSize_mid82.CallVoid(this);
        }
    }
}
