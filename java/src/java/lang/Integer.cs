/*
 * Wraps java.lang.Integer for C#. The static constructor resolves the class, two constructors and
 * thirty-six method handles by JNI descriptor. Every method forwards its arguments to the Java
 * method and returns the result, wrapping object results in new C# String or Integer wrappers.
 * Static calls pass null as the target object, and instance calls pass this. MIN_VALUE, MAX_VALUE
 * and SIZE come from C# constants rather than being read from Java.
 */
using System;
using Caffeine.Jni;

namespace java.lang {

    public sealed class Integer: Number, java.lang.Comparable {
        private static readonly JClass clazz;
        /// <summary>
        /// Matches Java's -2147483648 because C# Int32 and Java int are both 32-bit two's
        /// complement.
        /// </summary>
        public static readonly int MIN_VALUE;
        public static readonly int MAX_VALUE;
        public static readonly int SIZE;
        static Integer() {   
            MIN_VALUE = Int32.MinValue;
            MAX_VALUE = Int32.MaxValue;
            SIZE = 32;
            clazz = JClass.ForName("java/lang/Integer");
            ctor0 = clazz.GetConstructor("(I)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            numberOfLeadingZeros_mid0 = clazz.GetStaticMethod("numberOfLeadingZeros", "(I)I");
            numberOfTrailingZeros_mid1 = clazz.GetStaticMethod("numberOfTrailingZeros", "(I)I");
            bitCount_mid2 = clazz.GetStaticMethod("bitCount", "(I)I");
            toString_mid3 = clazz.GetStaticMethod("toString", "(II)Ljava/lang/String;");
            toString_mid4 = clazz.GetStaticMethod("toString", "(I)Ljava/lang/String;");
            reverseBytes_mid5 = clazz.GetStaticMethod("reverseBytes", "(I)I");
            // The "(Ljava/lang/Object;)I" descriptor matches the erased Comparable signature, and
            // "(Ljava/lang/Integer;)I" matches the typed one. Both use GetMethod because they are
            // instance methods.
            compareTo_mid6 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            compareTo_mid7 = clazz.GetMethod("compareTo", "(Ljava/lang/Integer;)I");
            valueOf_mid8 = clazz.GetStaticMethod("valueOf", "(I)Ljava/lang/Integer;");
            valueOf_mid9 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/Integer;");
            valueOf_mid10 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;I)Ljava/lang/Integer;");
            toHexString_mid11 = clazz.GetStaticMethod("toHexString", "(I)Ljava/lang/String;");
            compare_mid12 = clazz.GetStaticMethod("compare", "(II)I");
            decode_mid13 = clazz.GetStaticMethod("decode", "(Ljava/lang/String;)Ljava/lang/Integer;");
            reverse_mid14 = clazz.GetStaticMethod("reverse", "(I)I");
            parseInt_mid15 = clazz.GetStaticMethod("parseInt", "(Ljava/lang/String;)I");
            parseInt_mid16 = clazz.GetStaticMethod("parseInt", "(Ljava/lang/String;I)I");
            getInteger_mid17 = clazz.GetStaticMethod("getInteger", "(Ljava/lang/String;)Ljava/lang/Integer;");
            getInteger_mid18 = clazz.GetStaticMethod("getInteger", "(Ljava/lang/String;I)Ljava/lang/Integer;");
            getInteger_mid19 = clazz.GetStaticMethod("getInteger", "(Ljava/lang/String;Ljava/lang/Integer;)Ljava/lang/Integer;");
            highestOneBit_mid20 = clazz.GetStaticMethod("highestOneBit", "(I)I");
            lowestOneBit_mid21 = clazz.GetStaticMethod("lowestOneBit", "(I)I");
            rotateLeft_mid22 = clazz.GetStaticMethod("rotateLeft", "(II)I");
            rotateRight_mid23 = clazz.GetStaticMethod("rotateRight", "(II)I");
            signum_mid24 = clazz.GetStaticMethod("signum", "(I)I");
            toBinaryString_mid25 = clazz.GetStaticMethod("toBinaryString", "(I)Ljava/lang/String;");
            toOctalString_mid26 = clazz.GetStaticMethod("toOctalString", "(I)Ljava/lang/String;");
            equals_mid27 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid28 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid29 = clazz.GetMethod("hashCode", "()I");
            byteValue_mid30 = clazz.GetMethod("byteValue", "()B");
            shortValue_mid31 = clazz.GetMethod("shortValue", "()S");
            intValue_mid32 = clazz.GetMethod("intValue", "()I");
            longValue_mid33 = clazz.GetMethod("longValue", "()J");
            floatValue_mid34 = clazz.GetMethod("floatValue", "()F");
            doubleValue_mid35 = clazz.GetMethod("doubleValue", "()D");
        }
        /// <summary>
        /// Creates a new Java Integer via the "(I)V" constructor, whereas valueOf may return a
        /// cached Java object.
        /// </summary>
        public Integer(int arg0): base(ctor0, arg0){ }
        public Integer(String arg0): base(ctor1, arg0){ }
        protected Integer(JConstructor ctr, params object[] args): base(ctr, args){ }
        /// <summary>
        /// Wraps an existing Java Integer reference. The methods below use it to wrap the objects
        /// returned by valueOf, decode and getInteger.
        /// </summary>
        public Integer(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

        public static int numberOfLeadingZeros(int arg0) {
            // Static calls pass null as the receiver. For example, numberOfLeadingZeros(1) is 31
            // and numberOfLeadingZeros(0) is 32.
            int r = numberOfLeadingZeros_mid0.CallInt(null, arg0);
            return r;
        }

        public static int numberOfTrailingZeros(int arg0) {
            int r = numberOfTrailingZeros_mid1.CallInt(null, arg0);
            return r;
        }

        public static int bitCount(int arg0) {
            // Counts set bits in two's complement, so bitCount(7) is 3 and bitCount(-1) is 32.
            int r = bitCount_mid2.CallInt(null, arg0);
            return r;
        }

        public static String toString(int arg0, int arg1) {
            // The second argument is the radix: toString(255, 16) gives "ff" and toString(-10, 2)
            // gives "-1010". A radix outside 2 to 36 falls back to 10.
            String r = new String(toString_mid3.CallObject(null, arg0, arg1));
            return r;
        }

        public static String toString(int arg0) {
            String r = new String(toString_mid4.CallObject(null, arg0));
            return r;
        }

        public static int reverseBytes(int arg0) {
            int r = reverseBytes_mid5.CallInt(null, arg0);
            return r;
        }

        public int compareTo(java.lang.Object arg0) {
            // Calls the Java compareTo(Object), which casts its argument to Integer on the Java
            // side.
            int r = compareTo_mid6.CallInt(this, arg0);
            return r;
        }

        public int compareTo(java.lang.Integer arg0) {
            // Returns -1 when this value is smaller (3 against 5), 0 when equal, and 1 when
            // greater.
            int r = compareTo_mid7.CallInt(this, arg0);
            return r;
        }

        public static Integer valueOf(int arg0) {
            // Each call wraps the returned Java reference in a fresh C# Integer. Two valueOf(5)
            // results are therefore distinct C# objects even when Java returned the same cached
            // object.
            Integer r = new Integer(valueOf_mid8.CallObject(null, arg0));
            return r;
        }

        public static Integer valueOf(String arg0) {
            Integer r = new Integer(valueOf_mid9.CallObject(null, arg0));
            return r;
        }

        public static Integer valueOf(String arg0, int arg1) {
            Integer r = new Integer(valueOf_mid10.CallObject(null, arg0, arg1));
            return r;
        }

        public static String toHexString(int arg0) {
            // Treats the value as unsigned: toHexString(255) is "ff" and toHexString(-1) is
            // "ffffffff".
            String r = new String(toHexString_mid11.CallObject(null, arg0));
            return r;
        }

        public static int compare(int arg0, int arg1) {
            // compare(1, 2) is -1, compare(2, 2) is 0, and compare(3, 2) is 1.
            int r = compare_mid12.CallInt(null, arg0, arg1);
            return r;
        }

        public static Integer decode(String arg0) {
            // Reads an optional sign and radix prefix: "0x10" and "#10" give 16, "010" is octal 8,
            // and "-5" gives -5.
            Integer r = new Integer(decode_mid13.CallObject(null, arg0));
            return r;
        }

        public static int reverse(int arg0) {
            // Reverses the bit order, so reverse(1) is Integer.MIN_VALUE, with only the top bit
            // set.
            int r = reverse_mid14.CallInt(null, arg0);
            return r;
        }

        public static int parseInt(String arg0) {
            int r = parseInt_mid15.CallInt(null, arg0);
            return r;
        }

        public static int parseInt(String arg0, int arg1) {
            // parseInt("ff", 16) is 255, and parseInt("-101", 2) is -5.
            int r = parseInt_mid16.CallInt(null, arg0, arg1);
            return r;
        }

        public static Integer getInteger(String arg0) {
            // Reads the Java system property of that name and decodes its value. When the property
            // is absent or cannot be parsed, the Java method returns null.
            Integer r = new Integer(getInteger_mid17.CallObject(null, arg0));
            return r;
        }

        public static Integer getInteger(String arg0, int arg1) {
            // The int is the default used when the property is missing or invalid; the result is
            // wrapped like any other.
            Integer r = new Integer(getInteger_mid18.CallObject(null, arg0, arg1));
            return r;
        }

        public static Integer getInteger(String arg0, Integer arg1) {
            Integer r = new Integer(getInteger_mid19.CallObject(null, arg0, arg1));
            return r;
        }

        public static int highestOneBit(int arg0) {
            // Keeps only the highest set bit: highestOneBit(10), binary 1010, gives 8, and 0 gives
            // 0.
            int r = highestOneBit_mid20.CallInt(null, arg0);
            return r;
        }

        public static int lowestOneBit(int arg0) {
            // Keeps only the lowest set bit: lowestOneBit(12), binary 1100, gives 4.
            int r = lowestOneBit_mid21.CallInt(null, arg0);
            return r;
        }

        public static int rotateLeft(int arg0, int arg1) {
            // Only the low five bits of the distance count, so rotateLeft(1, 33) equals
            // rotateLeft(1, 1), which is 2. A negative distance rotates the other way.
            int r = rotateLeft_mid22.CallInt(null, arg0, arg1);
            return r;
        }

        public static int rotateRight(int arg0, int arg1) {
            int r = rotateRight_mid23.CallInt(null, arg0, arg1);
            return r;
        }

        public static int signum(int arg0) {
            int r = signum_mid24.CallInt(null, arg0);
            return r;
        }

        public static String toBinaryString(int arg0) {
            // Unsigned, like toHexString: toBinaryString(5) is "101", and toBinaryString(-1) is
            // thirty-two 1s.
            String r = new String(toBinaryString_mid25.CallObject(null, arg0));
            return r;
        }

        public static String toOctalString(int arg0) {
            // toOctalString(8) is "10". Negative values print their unsigned form, so -1 gives
            // "37777777777".
            String r = new String(toOctalString_mid26.CallObject(null, arg0));
            return r;
        }

        public override bool equals(java.lang.Object arg0) {
            // Runs Java's equals, which is true only when the argument is a Java Integer with the
            // same value, so an Integer 1 and a Long 1 differ.
            bool r = equals_mid27.CallBoolean(this, arg0);
            return r;
        }

        public override String toString() {
            String r = new String(toString_mid28.CallObject((JObject)this));
            return r;
        }

        public override int hashCode() {
            // The Java hash of an Integer is its value, so 42 hashes to 42.
            int r = hashCode_mid29.CallInt((JObject)this);
            return r;
        }

        public override sbyte byteValue() {
            // Java keeps the low 8 bits, and C# sbyte matches Java's signed byte, so 300 gives 44
            // and 200 gives -56.
            sbyte r = byteValue_mid30.CallByte((JObject)this);
            return r;
        }

        public override short shortValue() {
            // Keeps the low 16 bits: 70000 gives 4464, and 40000 gives -25536.
            short r = shortValue_mid31.CallShort((JObject)this);
            return r;
        }

        public override int intValue() {
            int r = intValue_mid32.CallInt((JObject)this);
            return r;
        }

        public override long longValue() {
            long r = longValue_mid33.CallLong((JObject)this);
            return r;
        }

        public override float floatValue() {
            // Can round, because a float carries only 24 significand bits: 16777217 gives
            // 16777216. doubleValue is exact for every int.
            float r = floatValue_mid34.CallFloat((JObject)this);
            return r;
        }

        public override double doubleValue() {
            double r = doubleValue_mid35.CallDouble((JObject)this);
            return r;
        }

        /// <summary>
        /// These handles are assigned only in the static constructor, so they are fixed once the
        /// type is initialized and shared by all instances.
        /// </summary>
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        private static readonly JMethod numberOfLeadingZeros_mid0;
        private static readonly JMethod numberOfTrailingZeros_mid1;
        private static readonly JMethod bitCount_mid2;
        private static readonly JMethod toString_mid3;
        private static readonly JMethod toString_mid4;
        private static readonly JMethod reverseBytes_mid5;
        private static readonly JMethod compareTo_mid6;
        private static readonly JMethod compareTo_mid7;
        private static readonly JMethod valueOf_mid8;
        private static readonly JMethod valueOf_mid9;
        private static readonly JMethod valueOf_mid10;
        private static readonly JMethod toHexString_mid11;
        private static readonly JMethod compare_mid12;
        private static readonly JMethod decode_mid13;
        private static readonly JMethod reverse_mid14;
        private static readonly JMethod parseInt_mid15;
        private static readonly JMethod parseInt_mid16;
        private static readonly JMethod getInteger_mid17;
        private static readonly JMethod getInteger_mid18;
        private static readonly JMethod getInteger_mid19;
        private static readonly JMethod highestOneBit_mid20;
        private static readonly JMethod lowestOneBit_mid21;
        private static readonly JMethod rotateLeft_mid22;
        private static readonly JMethod rotateRight_mid23;
        private static readonly JMethod signum_mid24;
        private static readonly JMethod toBinaryString_mid25;
        private static readonly JMethod toOctalString_mid26;
        private static readonly JMethod equals_mid27;
        private static readonly JMethod toString_mid28;
        private static readonly JMethod hashCode_mid29;
        private static readonly JMethod byteValue_mid30;
        private static readonly JMethod shortValue_mid31;
        private static readonly JMethod intValue_mid32;
        private static readonly JMethod longValue_mid33;
        private static readonly JMethod floatValue_mid34;
        private static readonly JMethod doubleValue_mid35;


    }
}
