/*
 * Exposes the Java AbstractStringBuilder to C# by forwarding each method to the JVM through
 * Caffeine.Jni. The class handle and the method IDs are looked up once, in static field
 * initializers. Each lookup uses the Java method name and a JNI type descriptor, and each wrapper
 * method passes this plus its arguments to the matching ID. A call that returns a builder wraps
 * the returned Java reference in a new AbstractStringBuilderJNIImpl. String results come back as
 * String, and primitive results are returned directly.
 */
using System;
using Caffeine.Jni;

namespace java.lang
{
    public abstract class AbstractStringBuilder : Object, Appendable, CharSequence
    {
        /// <summary>
        /// Every method lookup below depends on this handle, so it must stay declared first: C#
        /// runs static field initializers in textual order.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/lang/AbstractStringBuilder");

        private static readonly JMethod append_mid0 = clazz.GetMethod("append", "([CII)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid1 = clazz.GetMethod("append", "([C)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid2 = clazz.GetMethod("append", "(Z)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid3 = clazz.GetMethod("append", "(C)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid4 = clazz.GetMethod("append", "(Ljava/lang/String;)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid5 = clazz.GetMethod("append", "(Ljava/lang/StringBuffer;)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid6 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid7 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid8 = clazz.GetMethod("append", "(D)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid9 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
        private static readonly JMethod append_mid10 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
        private static readonly JMethod append_mid11 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
        private static readonly JMethod append_mid12 = clazz.GetMethod("append", "(F)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid13 = clazz.GetMethod("append", "(J)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid14 = clazz.GetMethod("append", "(I)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod append_mid15 = clazz.GetMethod("append", "(Ljava/lang/Object;)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod indexOf_mid16 = clazz.GetMethod("indexOf", "(Ljava/lang/String;I)I");
        private static readonly JMethod indexOf_mid17 = clazz.GetMethod("indexOf", "(Ljava/lang/String;)I");
        private static readonly JMethod charAt_mid18 = clazz.GetMethod("charAt", "(I)C");
        private static readonly JMethod codePointAt_mid19 = clazz.GetMethod("codePointAt", "(I)I");
        private static readonly JMethod codePointBefore_mid20 = clazz.GetMethod("codePointBefore", "(I)I");
        private static readonly JMethod codePointCount_mid21 = clazz.GetMethod("codePointCount", "(II)I");
        private static readonly JMethod getChars_mid22 = clazz.GetMethod("getChars", "(II[CI)V");
        private static readonly JMethod lastIndexOf_mid23 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/String;I)I");
        private static readonly JMethod lastIndexOf_mid24 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/String;)I");
        private static readonly JMethod length_mid25 = clazz.GetMethod("length", "()I");
        private static readonly JMethod offsetByCodePoints_mid26 = clazz.GetMethod("offsetByCodePoints", "(II)I");
        private static readonly JMethod replace_mid27 = clazz.GetMethod("replace", "(IILjava/lang/String;)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod subSequence_mid28 = clazz.GetMethod("subSequence", "(II)Ljava/lang/CharSequence;");
        private static readonly JMethod substring_mid29 = clazz.GetMethod("substring", "(II)Ljava/lang/String;");
        private static readonly JMethod substring_mid30 = clazz.GetMethod("substring", "(I)Ljava/lang/String;");
        private static readonly JMethod appendCodePoint_mid31 = clazz.GetMethod("appendCodePoint", "(I)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod capacity_mid32 = clazz.GetMethod("capacity", "()I");
        private static readonly JMethod delete_mid33 = clazz.GetMethod("delete", "(II)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod deleteCharAt_mid34 = clazz.GetMethod("deleteCharAt", "(I)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod ensureCapacity_mid35 = clazz.GetMethod("ensureCapacity", "(I)V");
        private static readonly JMethod insert_mid36 = clazz.GetMethod("insert", "(ID)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid37 = clazz.GetMethod("insert", "(IF)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid38 = clazz.GetMethod("insert", "(IJ)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid39 = clazz.GetMethod("insert", "(I[CII)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid40 = clazz.GetMethod("insert", "(ILjava/lang/String;)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid41 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;II)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid42 = clazz.GetMethod("insert", "(ILjava/lang/CharSequence;)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid43 = clazz.GetMethod("insert", "(ILjava/lang/Object;)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid44 = clazz.GetMethod("insert", "(I[C)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid45 = clazz.GetMethod("insert", "(IC)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid46 = clazz.GetMethod("insert", "(IZ)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod insert_mid47 = clazz.GetMethod("insert", "(II)Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod reverse_mid48 = clazz.GetMethod("reverse", "()Ljava/lang/AbstractStringBuilder;");
        private static readonly JMethod setCharAt_mid49 = clazz.GetMethod("setCharAt", "(IC)V");
        private static readonly JMethod setLength_mid50 = clazz.GetMethod("setLength", "(I)V");
        private static readonly JMethod trimToSize_mid51 = clazz.GetMethod("trimToSize", "()V");
        private static readonly JMethod toString_mid52 = clazz.GetMethod("toString", "()Ljava/lang/String;");

        /// <summary>
        /// Left abstract so that a concrete subclass supplies the string conversion; every builder
        /// this class returns is an AbstractStringBuilderJNIImpl, which provides it.
        /// </summary>
        public abstract override String toString();
        /// <summary>
        /// For subclasses that create a new Java object; the constructor handle and its arguments
        /// are handed to the base class unchanged.
        /// </summary>
        protected AbstractStringBuilder(JConstructor ctr, params object[] args) : base(ctr, args) {}
        /// <summary>
        /// Wraps an existing Java reference; AbstractStringBuilderJNIImpl uses this path for every
        /// builder returned below.
        /// </summary>
        public AbstractStringBuilder(JObject other) : base(other) {}

        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// Appends arg2 chars of arg0 starting at offset arg1 (a count, not an end index):
        /// {'a','b','c','d'} with 1, 2 appends "bc". Each call returns a new C# wrapper, so the
        /// result is never reference-equal to this, although Java returns the same builder.
        /// </summary>
        public virtual AbstractStringBuilder append(char[] arg0, int arg1, int arg2)
        {
            return new AbstractStringBuilderJNIImpl(append_mid0.CallObject(this, arg0, arg1, arg2));
        }
        public virtual AbstractStringBuilder append(char[] arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid1.CallObject(this, arg0));
        }
        public virtual AbstractStringBuilder append(bool arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid2.CallObject(this, arg0));
        }
        /// <summary>
        /// Declared as Appendable but bound to the descriptor returning AbstractStringBuilder and
        /// wrapped as one, so casting the result back to AbstractStringBuilder succeeds.
        /// </summary>
        public virtual Appendable append(char arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid3.CallObject(this, arg0));
        }
        public virtual AbstractStringBuilder append(String arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid4.CallObject(this, arg0));
        }
        public virtual AbstractStringBuilder append(StringBuffer arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid5.CallObject(this, arg0));
        }
        public virtual Appendable append(CharSequence arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid6.CallObject(this, arg0));
        }
        /// <summary>
        /// Unlike the char[] overload, arg1 and arg2 are start and end indices, with the end
        /// exclusive: "abcd" with 1, 3 appends "bc".
        /// </summary>
        public virtual Appendable append(CharSequence arg0, int arg1, int arg2)
        {
            return new AbstractStringBuilderJNIImpl(append_mid7.CallObject(this, arg0, arg1, arg2));
        }
        public virtual AbstractStringBuilder append(double arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid8.CallObject(this, arg0));
        }
        /// <summary>
        /// Kept apart from the double overload because Java formats the two types differently: 0.1f
        /// appends "0.1" here, while widening it to double would append "0.10000000149011612".
        /// </summary>
        public virtual AbstractStringBuilder append(float arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid12.CallObject(this, arg0));
        }
        public virtual AbstractStringBuilder append(long arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid13.CallObject(this, arg0));
        }
        /// <summary>
        /// Appends decimal text, so 65 appends "65"; appendCodePoint appends the character with
        /// that code instead.
        /// </summary>
        public virtual AbstractStringBuilder append(int arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid14.CallObject(this, arg0));
        }
        /// <summary>
        /// Java appends the object's string form, or "null" for a null Java reference.
        /// </summary>
        public virtual AbstractStringBuilder append(Object arg0)
        {
            return new AbstractStringBuilderJNIImpl(append_mid15.CallObject(this, arg0));
        }
        /// <summary>
        /// Returns the first index at or after arg1 where arg0 starts, or -1 if there is none; Java
        /// treats a negative start as 0.
        /// </summary>
        public virtual int indexOf(String arg0, int arg1)
        {
            return indexOf_mid16.CallInt(this, arg0, arg1);
        }
        public virtual int indexOf(String arg0)
        {
            return indexOf_mid17.CallInt(this, arg0);
        }
        /// <summary>
        /// Returns a single UTF-16 unit, which maps directly onto C# char; half of a surrogate pair
        /// comes back unchanged, so use codePointAt for characters outside the BMP.
        /// </summary>
        public virtual char charAt(int arg0)
        {
            return charAt_mid18.CallChar(this, arg0);
        }
        public virtual int codePointAt(int arg0)
        {
            return codePointAt_mid19.CallInt(this, arg0);
        }
        /// <summary>
        /// Reads the code point that ends just before index arg0, joining a low surrogate with the
        /// high surrogate before it when one is present.
        /// </summary>
        public virtual int codePointBefore(int arg0)
        {
            return codePointBefore_mid20.CallInt(this, arg0);
        }
        /// <summary>
        /// Counts code points in [arg0, arg1), where a surrogate pair counts once: "a" followed by
        /// one supplementary character spans 3 chars and gives 2.
        /// </summary>
        public virtual int codePointCount(int arg0, int arg1)
        {
            return codePointCount_mid21.CallInt(this, arg0, arg1);
        }
        /// <summary>
        /// Arguments follow Java's order: source begin, source end (exclusive), destination array,
        /// destination offset.
        /// </summary>
        public virtual void getChars(int arg0, int arg1, char[] arg2, int arg3)
        {
            getChars_mid22.CallVoid(this, arg0, arg1, arg2, arg3);
        }
        /// <summary>
        /// Searches backward, returning the last match that starts at or before index arg1, or -1
        /// if there is none.
        /// </summary>
        public virtual int lastIndexOf(String arg0, int arg1)
        {
            return lastIndexOf_mid23.CallInt(this, arg0, arg1);
        }
        public virtual int lastIndexOf(String arg0)
        {
            return lastIndexOf_mid24.CallInt(this, arg0);
        }
        /// <summary>
        /// Counts chars (UTF-16 units), not code points; capacity() can be larger.
        /// </summary>
        public virtual int length()
        {
            return length_mid25.CallInt(this);
        }
        /// <summary>
        /// Returns the index reached by moving arg1 code points from index arg0. A negative arg1
        /// moves backward, and a surrogate pair counts as one step.
        /// </summary>
        public virtual int offsetByCodePoints(int arg0, int arg1)
        {
            return offsetByCodePoints_mid26.CallInt(this, arg0, arg1);
        }
        /// <summary>
        /// Replaces the chars in [arg0, arg1) with arg2; Java clamps an end past the length to the
        /// length.
        /// </summary>
        public virtual AbstractStringBuilder replace(int arg0, int arg1, String arg2)
        {
            return new AbstractStringBuilderJNIImpl(replace_mid27.CallObject(this, arg0, arg1, arg2));
        }
        /// <summary>
        /// Wrapped as CharSequenceJNIImpl rather than String, so only CharSequence members are
        /// reachable on the result without conversion.
        /// </summary>
        public virtual CharSequence subSequence(int arg0, int arg1)
        {
            return new CharSequenceJNIImpl(subSequence_mid28.CallObject(this, arg0, arg1));
        }
        /// <summary>
        /// Copies [arg0, arg1) into a new Java String, so later edits to the builder do not change
        /// the result.
        /// </summary>
        public virtual String substring(int arg0, int arg1)
        {
            return new String(substring_mid29.CallObject(this, arg0, arg1));
        }
        public virtual String substring(int arg0)
        {
            return new String(substring_mid30.CallObject(this, arg0));
        }
        /// <summary>
        /// Appends the character for a Unicode code point: 65 appends "A", and a value above 0xFFFF
        /// appends two chars forming a surrogate pair.
        /// </summary>
        public virtual AbstractStringBuilder appendCodePoint(int arg0)
        {
            return new AbstractStringBuilderJNIImpl(appendCodePoint_mid31.CallObject(this, arg0));
        }
        /// <summary>
        /// Returns the size of the storage on the Java side, which is at least length().
        /// </summary>
        public virtual int capacity()
        {
            return capacity_mid32.CallInt(this);
        }
        /// <summary>
        /// Removes [arg0, arg1): on "hello", 1 and 3 remove "el" and leave "hlo". Java clamps an
        /// end beyond the length.
        /// </summary>
        public virtual AbstractStringBuilder delete(int arg0, int arg1)
        {
            return new AbstractStringBuilderJNIImpl(delete_mid33.CallObject(this, arg0, arg1));
        }
        public virtual AbstractStringBuilder deleteCharAt(int arg0)
        {
            return new AbstractStringBuilderJNIImpl(deleteCharAt_mid34.CallObject(this, arg0));
        }
        /// <summary>
        /// Only grows storage; a value not above the current capacity leaves it unchanged.
        /// </summary>
        public virtual void ensureCapacity(int arg0)
        {
            ensureCapacity_mid35.CallVoid(this, arg0);
        }
        public virtual AbstractStringBuilder insert(int arg0, double arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid36.CallObject(this, arg0, arg1));
        }
        public virtual AbstractStringBuilder insert(int arg0, float arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid37.CallObject(this, arg0, arg1));
        }
        public virtual AbstractStringBuilder insert(int arg0, long arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid38.CallObject(this, arg0, arg1));
        }
        /// <summary>
        /// Here arg2 is an offset and arg3 a length into arg1, matching append(char[], int, int)
        /// rather than the CharSequence form below.
        /// </summary>
        public virtual AbstractStringBuilder insert(int arg0, char[] arg1, int arg2, int arg3)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid39.CallObject(this, arg0, arg1, arg2, arg3));
        }
        public virtual AbstractStringBuilder insert(int arg0, String arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid40.CallObject(this, arg0, arg1));
        }
        /// <summary>
        /// Here arg2 and arg3 are start and end indices into arg1: inserting "abcd" with 1, 3 at
        /// index 0 inserts "bc".
        /// </summary>
        public virtual AbstractStringBuilder insert(int arg0, CharSequence arg1, int arg2, int arg3)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid41.CallObject(this, arg0, arg1, arg2, arg3));
        }
        public virtual AbstractStringBuilder insert(int arg0, CharSequence arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid42.CallObject(this, arg0, arg1));
        }
        public virtual AbstractStringBuilder insert(int arg0, Object arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid43.CallObject(this, arg0, arg1));
        }
        public virtual AbstractStringBuilder insert(int arg0, char[] arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid44.CallObject(this, arg0, arg1));
        }
        public virtual AbstractStringBuilder insert(int arg0, char arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid45.CallObject(this, arg0, arg1));
        }
        public virtual AbstractStringBuilder insert(int arg0, bool arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid46.CallObject(this, arg0, arg1));
        }
        /// <summary>
        /// Inserts decimal text, so 65 inserts "65"; insert(int, char) inserts the character
        /// itself.
        /// </summary>
        public virtual AbstractStringBuilder insert(int arg0, int arg1)
        {
            return new AbstractStringBuilderJNIImpl(insert_mid47.CallObject(this, arg0, arg1));
        }
        /// <summary>
        /// Reverses the builder in place on the Java side and keeps each surrogate pair in order,
        /// so supplementary characters stay valid.
        /// </summary>
        public virtual AbstractStringBuilder reverse()
        {
            return new AbstractStringBuilderJNIImpl(reverse_mid48.CallObject(this));
        }
        public virtual void setCharAt(int arg0, char arg1)
        {
            setCharAt_mid49.CallVoid(this, arg0, arg1);
        }
        public virtual void setLength(int arg0)
        {
            setLength_mid50.CallVoid(this, arg0);
        }
        /// <summary>
        /// Java treats this as a request to shrink storage toward length(), so capacity() need not
        /// equal length() afterwards.
        /// </summary>
        public virtual void trimToSize()
        {
            trimToSize_mid51.CallVoid(this);
        }
    }
}
