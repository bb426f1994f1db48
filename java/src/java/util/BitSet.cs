/*
 * Exposes Java's growable bit vector java/util/BitSet to C#. The static constructor looks up two
 * constructors and thirty-four methods once by name and descriptor. Java overloads such as get,
 * set, clear and flip each get their own handle, and C# overload resolution picks one from the
 * argument types. Instance methods forward to their handle on this object. The static valueOf
 * factories pass a null receiver. Array results are read out of Java arrays through the array
 * wrappers, and each call crosses into Java.
 */
using System;
using Caffeine.Jni;

namespace java.util {
    public class BitSet : java.lang.Object, java.lang.Cloneable, java.io.Serializable {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod get_mid0;
        private static readonly JMethod get_mid1;
        private static readonly JMethod clone_mid2;
        private static readonly JMethod valueOf_mid3;
        private static readonly JMethod valueOf_mid4;
        private static readonly JMethod valueOf_mid5;
        private static readonly JMethod valueOf_mid6;
        private static readonly JMethod clear_mid7;
        private static readonly JMethod clear_mid8;
        private static readonly JMethod clear_mid9;
        private static readonly JMethod isEmpty_mid10;
        private static readonly JMethod length_mid11;
        private static readonly JMethod size_mid12;
        private static readonly JMethod set_mid13;
        private static readonly JMethod set_mid14;
        private static readonly JMethod set_mid15;
        private static readonly JMethod set_mid16;
        private static readonly JMethod flip_mid17;
        private static readonly JMethod flip_mid18;
        private static readonly JMethod and_mid19;
        private static readonly JMethod andNot_mid20;
        private static readonly JMethod cardinality_mid21;
        private static readonly JMethod intersects_mid22;
        private static readonly JMethod nextClearBit_mid23;
        private static readonly JMethod nextSetBit_mid24;
        private static readonly JMethod or_mid25;
        private static readonly JMethod previousClearBit_mid26;
        private static readonly JMethod previousSetBit_mid27;
        private static readonly JMethod toByteArray_mid28;
        private static readonly JMethod toLongArray_mid29;
        private static readonly JMethod xor_mid30;
        private static readonly JMethod equals_mid31;
        private static readonly JMethod toString_mid32;
        private static readonly JMethod hashCode_mid33;
        static BitSet() {
            clazz = JClass.ForName("java/util/BitSet");
            ctor0 = clazz.GetConstructor("(I)V");
            ctor1 = clazz.GetConstructor("()V");
            get_mid0 = clazz.GetMethod("get", "(II)Ljava/util/BitSet;");
            get_mid1 = clazz.GetMethod("get", "(I)Z");
            clone_mid2 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            valueOf_mid3 = clazz.GetStaticMethod("valueOf", "(Ljava/nio/ByteBuffer;)Ljava/util/BitSet;");
            valueOf_mid4 = clazz.GetStaticMethod("valueOf", "([J)Ljava/util/BitSet;");
            valueOf_mid5 = clazz.GetStaticMethod("valueOf", "(Ljava/nio/LongBuffer;)Ljava/util/BitSet;");
            valueOf_mid6 = clazz.GetStaticMethod("valueOf", "([B)Ljava/util/BitSet;");
            clear_mid7 = clazz.GetMethod("clear", "(I)V");
            clear_mid8 = clazz.GetMethod("clear", "(II)V");
            clear_mid9 = clazz.GetMethod("clear", "()V");
            isEmpty_mid10 = clazz.GetMethod("isEmpty", "()Z");
            length_mid11 = clazz.GetMethod("length", "()I");
            size_mid12 = clazz.GetMethod("size", "()I");
            set_mid13 = clazz.GetMethod("set", "(I)V");
            set_mid14 = clazz.GetMethod("set", "(IZ)V");
            set_mid15 = clazz.GetMethod("set", "(II)V");
            set_mid16 = clazz.GetMethod("set", "(IIZ)V");
            flip_mid17 = clazz.GetMethod("flip", "(II)V");
            flip_mid18 = clazz.GetMethod("flip", "(I)V");
            and_mid19 = clazz.GetMethod("and", "(Ljava/util/BitSet;)V");
            andNot_mid20 = clazz.GetMethod("andNot", "(Ljava/util/BitSet;)V");
            cardinality_mid21 = clazz.GetMethod("cardinality", "()I");
            intersects_mid22 = clazz.GetMethod("intersects", "(Ljava/util/BitSet;)Z");
            nextClearBit_mid23 = clazz.GetMethod("nextClearBit", "(I)I");
            nextSetBit_mid24 = clazz.GetMethod("nextSetBit", "(I)I");
            or_mid25 = clazz.GetMethod("or", "(Ljava/util/BitSet;)V");
            previousClearBit_mid26 = clazz.GetMethod("previousClearBit", "(I)I");
            previousSetBit_mid27 = clazz.GetMethod("previousSetBit", "(I)I");
            toByteArray_mid28 = clazz.GetMethod("toByteArray", "()[B");
            toLongArray_mid29 = clazz.GetMethod("toLongArray", "()[J");
            xor_mid30 = clazz.GetMethod("xor", "(Ljava/util/BitSet;)V");
            equals_mid31 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid32 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid33 = clazz.GetMethod("hashCode", "()I");
        }

        /// <summary>
        /// Starts with room for at least arg0 bits, and Java rejects a negative size. The set still
        /// grows past that size when higher bits are set.
        /// </summary>
        public BitSet(int arg0) : base(ctor0, new object[]{arg0}) { }
        public BitSet() : base(ctor1, new object[0]) { }
        /// <summary>
        /// Lets subclasses pass their own constructor handle and arguments.
        /// </summary>
        protected BitSet(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps an existing Java BitSet reference. The range get and the valueOf factories use
        /// this constructor to wrap their results.
        /// </summary>
        public BitSet(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Returns a new BitSet holding bits arg0 up to but not including arg1, shifted down so
        /// arg0 becomes bit 0. For bits {3, 6, 8}, get(2, 7) gives {1, 4}.
        /// </summary>
        public virtual BitSet @get(int arg0, int arg1) { JMethod _m0 = get_mid0; BitSet _this = this; BitSet _res; var _args = new object[2]; _args[0] = arg0; _args[1] = arg1; _res = new BitSet(_m0.CallObject(_this, _args)); return _res; }
        /// <summary>
        /// Reads one bit. An index past the highest set bit reads false, and Java rejects a
        /// negative index.
        /// </summary>
        public virtual bool @get(int arg0) { JMethod _m1 = get_mid1; BitSet _this = this; bool _res; var _args = new object[1]; _args[0] = arg0; _res = _m1.CallBoolean(_this, _args); return _res; }
        /// <summary>
        /// Returns a plain java.lang.Object wrapper around Java's copy. Later changes to either set
        /// do not show in the other.
        /// </summary>
        public virtual java.lang.Object clone() { java.lang.Object _res = new java.lang.Object(clone_mid2.CallObject(this)); return _res; }
        /// <summary>
        /// For the buffer forms, Java reads the contents between the buffer's position and limit.
        /// Bit n is taken from the word or byte holding it, lowest bit first.
        /// </summary>
        public static BitSet valueOf(java.nio.ByteBuffer arg0) { JMethod _m3 = valueOf_mid3; BitSet _res; var _args = new object[1]; _args[0] = arg0; _res = new BitSet(_m3.CallObject((JObject) null, _args)); return _res; }
        /// <summary>
        /// Bit n is bit n mod 64 of word n / 64, so valueOf(new long[]{5}) gives {0, 2}.
        /// </summary>
        public static BitSet valueOf(long[] arg0) { JMethod _m4 = valueOf_mid4; BitSet _res; var _args = new object[1]; _args[0] = arg0; _res = new BitSet(_m4.CallObject((JObject) null, _args)); return _res; }
        public static BitSet valueOf(java.nio.LongBuffer arg0) { JMethod _m5 = valueOf_mid5; BitSet _res; var _args = new object[1]; _args[0] = arg0; _res = new BitSet(_m5.CallObject((JObject) null, _args)); return _res; }
        /// <summary>
        /// Bit n is bit n mod 8 of byte n / 8, so valueOf(new byte[]{1, 2}) gives {0, 9}.
        /// </summary>
        public static BitSet valueOf(byte[] arg0) { JMethod _m6 = valueOf_mid6; BitSet _res; var _args = new object[1]; _args[0] = arg0; _res = new BitSet(_m6.CallObject((JObject) null, _args)); return _res; }
        public virtual void clear(int arg0) { JMethod _m7 = clear_mid7; BitSet _this = this; var _args = new object[1]; _args[0] = arg0; _m7.CallVoid(_this, _args); }
        /// <summary>
        /// Clears bits from arg0 up to but not including arg1. When arg0 equals arg1 nothing
        /// changes, and Java rejects arg0 greater than arg1.
        /// </summary>
        public virtual void clear(int arg0, int arg1) { JMethod _m8 = clear_mid8; BitSet _this = this; var _args = new object[2]; _args[0] = arg0; _args[1] = arg1; _m8.CallVoid(_this, _args); }
        /// <summary>
        /// Clears every bit. No argument array is passed because the Java method takes none.
        /// </summary>
        public virtual void clear() { JMethod _m9 = clear_mid9; BitSet _this = this; _m9.CallVoid(_this); }
        /// <summary>
        /// True when no bit is set, whatever size() reports.
        /// </summary>
        public virtual bool isEmpty() { bool _res = isEmpty_mid10.CallBoolean(this); return _res; }
        /// <summary>
        /// length is one more than the highest set bit; size is the number of storage bits in use;
        /// cardinality is the count of set bits. For {1, 5}, length is 6, cardinality is 2, and
        /// size is at least 6.
        /// </summary>
        public virtual int length() { int _res = length_mid11.CallInt(this); return _res; }
        public virtual int size() { int _res = size_mid12.CallInt(this); return _res; }
        public virtual void @set(int arg0) { JMethod _m13 = set_mid13; BitSet _this = this; var _args = new object[1]; _args[0] = arg0; _m13.CallVoid(_this, _args); }
        /// <summary>
        /// Sets bit arg0 to the given boolean, so set(i, false) acts like clear(i).
        /// </summary>
        public virtual void @set(int arg0, bool arg1) { JMethod _m14 = set_mid14; BitSet _this = this; var _args = new object[2]; _args[0] = arg0; _args[1] = arg1; _m14.CallVoid(_this, _args); }
        /// <summary>
        /// Sets the half-open range from arg0 to arg1; set(2, 5) sets bits 2, 3 and 4.
        /// </summary>
        public virtual void @set(int arg0, int arg1) { JMethod _m15 = set_mid15; BitSet _this = this; var _args = new object[2]; _args[0] = arg0; _args[1] = arg1; _m15.CallVoid(_this, _args); }
        /// <summary>
        /// Writes the boolean to every bit in the half-open range, so set(2, 5, false) clears bits
        /// 2 through 4.
        /// </summary>
        public virtual void @set(int arg0, int arg1, bool arg2) { JMethod _m16 = set_mid16; BitSet _this = this; var _args = new object[3]; _args[0] = arg0; _args[1] = arg1; _args[2] = arg2; _m16.CallVoid(_this, _args); }
        /// <summary>
        /// Inverts the bits in the half-open range. Flipping {2} over (1, 4) gives {1, 3}.
        /// </summary>
        public virtual void flip(int arg0, int arg1) { JMethod _m17 = flip_mid17; BitSet _this = this; var _args = new object[2]; _args[0] = arg0; _args[1] = arg1; _m17.CallVoid(_this, _args); }
        public virtual void flip(int arg0) { JMethod _m18 = flip_mid18; BitSet _this = this; var _args = new object[1]; _args[0] = arg0; _m18.CallVoid(_this, _args); }
        /// <summary>
        /// Keeps only the bits also set in arg0, changing this set in place. Passing this set
        /// leaves it unchanged.
        /// </summary>
        public virtual void @and(BitSet arg0) { JMethod _m19 = and_mid19; BitSet _this = this; var _args = new object[1]; _args[0] = arg0; _m19.CallVoid(_this, _args); }
        /// <summary>
        /// Clears every bit that is set in arg0, in place. {1, 2, 3} andNot {2} leaves {1, 3}.
        /// </summary>
        public virtual void andNot(BitSet arg0) { JMethod _m20 = andNot_mid20; BitSet _this = this; var _args = new object[1]; _args[0] = arg0; _m20.CallVoid(_this, _args); }
        public virtual int cardinality() { int _res = cardinality_mid21.CallInt(this); return _res; }
        /// <summary>
        /// True when the two sets share at least one set bit. Neither set changes.
        /// </summary>
        public virtual bool intersects(BitSet arg0) { JMethod _m22 = intersects_mid22; BitSet _this = this; bool _res; var _args = new object[1]; _args[0] = arg0; _res = _m22.CallBoolean(_this, _args); return _res; }
        /// <summary>
        /// Returns the first clear bit at or after arg0, which is arg0 itself when that bit is
        /// clear.
        /// </summary>
        public virtual int nextClearBit(int arg0) { JMethod _m23 = nextClearBit_mid23; BitSet _this = this; int _res; var _args = new object[1]; _args[0] = arg0; _res = _m23.CallInt(_this, _args); return _res; }
        /// <summary>
        /// Returns the first set bit at or after arg0, or -1 when none remains. A loop from
        /// nextSetBit(0) that continues with nextSetBit(i + 1) while i &gt;= 0 visits each set bit
        /// once, with each step crossing into Java.
        /// </summary>
        public virtual int nextSetBit(int arg0) { JMethod _m24 = nextSetBit_mid24; BitSet _this = this; int _res; var _args = new object[1]; _args[0] = arg0; _res = _m24.CallInt(_this, _args); return _res; }
        /// <summary>
        /// Adds every bit set in arg0 to this set, in place.
        /// </summary>
        public virtual void @or(BitSet arg0) { JMethod _m25 = or_mid25; BitSet _this = this; var _args = new object[1]; _args[0] = arg0; _m25.CallVoid(_this, _args); }
        /// <summary>
        /// Searches downward from arg0 inclusive. Java accepts -1 as arg0 and returns -1 for it.
        /// </summary>
        public virtual int previousClearBit(int arg0) { JMethod _m26 = previousClearBit_mid26; BitSet _this = this; int _res; var _args = new object[1]; _args[0] = arg0; _res = _m26.CallInt(_this, _args); return _res; }
        /// <summary>
        /// Returns the highest set bit at or below arg0, or -1 when there is none. For {1, 5},
        /// previousSetBit(4) is 1.
        /// </summary>
        public virtual int previousSetBit(int arg0) { JMethod _m27 = previousSetBit_mid27; BitSet _this = this; int _res; var _args = new object[1]; _args[0] = arg0; _res = _m27.CallInt(_this, _args); return _res; }
        /// <summary>
        /// Java lays the bits out little-endian, with bit 0 in the low bit of byte 0, and drops
        /// trailing zero bytes. The Java array is read through JByteArray into the returned C#
        /// array. So {0, 9} gives {1, 2}, and an empty set gives an empty array.
        /// </summary>
        public virtual byte[] toByteArray() { JObject _ref0 = toByteArray_mid28.CallObject(this); JByteArray _refArray0 = new JByteArray(_ref0); return (byte[]) _refArray0.Elements; }
        /// <summary>
        /// Uses the same layout in 64-bit words and is the inverse of valueOf(long[]): {0, 2} gives
        /// {5}.
        /// </summary>
        public virtual long[] toLongArray() { JObject _ref1 = toLongArray_mid29.CallObject(this); JLongArray _refArray1 = new JLongArray(_ref1); return (long[]) _refArray1.Elements; }
        /// <summary>
        /// Keeps the bits set in exactly one of the two sets; {1, 2} xor {2, 3} gives {1, 3}.
        /// </summary>
        public virtual void xor(BitSet arg0) { JMethod _m30 = xor_mid30; BitSet _this = this; var _args = new object[1]; _args[0] = arg0; _m30.CallVoid(_this, _args); }
        /// <summary>
        /// Java compares only the set bits, so sets with different size() but the same bits are
        /// equal.
        /// </summary>
        public override bool equals(java.lang.Object arg0) { JMethod _m31 = equals_mid31; BitSet _this = this; bool _res; var _args = new object[1]; _args[0] = arg0; _res = _m31.CallBoolean(_this, _args); return _res; }
        /// <summary>
        /// Java lists the set bits in braces, such as {1, 5}.
        /// </summary>
        public override java.lang.String toString() { java.lang.String _res = new java.lang.String(toString_mid32.CallObject(this)); return _res; }
        public override int hashCode() { int _res = hashCode_mid33.CallInt(this); return _res; }
    }
}
