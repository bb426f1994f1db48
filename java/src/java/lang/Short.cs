/*
 * Wraps the Java boxed short type so C# code can call its constructors, static helpers and
 * instance methods through JNI. The static constructor resolves the Java class once and caches one
 * constructor or method handle per overload, keyed by its JNI descriptor. Each wrapper method then
 * calls through its cached handle, passing null as the target for static methods and this for
 * instance methods. Object results are wrapped in a new C# wrapper around the returned reference,
 * while primitive results come back directly. The limits and bit width are plain C# values, not
 * read from the JVM.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang
{
    public sealed class Short : Number, Comparable
    {
        private static readonly JClass clazz;
        /// <summary>
        /// The range is that of a signed 16-bit value, -32768 to 32767, matching SIZE.
        /// </summary>
        public static readonly short MIN_VALUE = -32768;
        public static readonly short MAX_VALUE = 32767;
        public static readonly int SIZE = 16;
        /// <summary>
        /// Numbered suffixes keep the handles for overloads apart, and each wrapper reads only the
        /// handle whose descriptor matches its own parameter list.
        /// </summary>
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod toString_mid0;
        private static readonly JMethod reverseBytes_mid1;
        private static readonly JMethod compareTo_mid2;
        private static readonly JMethod compareTo_mid3;
        private static readonly JMethod valueOf_mid4;
        private static readonly JMethod valueOf_mid5;
        private static readonly JMethod valueOf_mid6;
        private static readonly JMethod compare_mid7;
        private static readonly JMethod decode_mid8;
        private static readonly JMethod parseShort_mid9;
        private static readonly JMethod parseShort_mid10;
        private static readonly JMethod equals_mid11;
        private static readonly JMethod toString_mid12;
        private static readonly JMethod hashCode_mid13;
        private static readonly JMethod byteValue_mid14;
        private static readonly JMethod shortValue_mid15;
        private static readonly JMethod intValue_mid16;
        private static readonly JMethod longValue_mid17;
        private static readonly JMethod floatValue_mid18;
        private static readonly JMethod doubleValue_mid19;
        static Short()
        {
            clazz = JClass.ForName("java/lang/Short");
            ctor0 = clazz.GetConstructor("(S)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            toString_mid0 = clazz.GetStaticMethod("toString", "(S)Ljava/lang/String;");
            reverseBytes_mid1 = clazz.GetStaticMethod("reverseBytes", "(S)S");
            // Two compareTo handles are needed: the Object form is the erased Comparable
            // signature, which casts its argument to Short on the Java side, while the Short form
            // takes the typed argument directly.
            compareTo_mid2 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            compareTo_mid3 = clazz.GetMethod("compareTo", "(Ljava/lang/Short;)I");
            valueOf_mid4 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;I)Ljava/lang/Short;");
            valueOf_mid5 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/Short;");
            valueOf_mid6 = clazz.GetStaticMethod("valueOf", "(S)Ljava/lang/Short;");
            compare_mid7 = clazz.GetStaticMethod("compare", "(SS)I");
            decode_mid8 = clazz.GetStaticMethod("decode", "(Ljava/lang/String;)Ljava/lang/Short;");
            parseShort_mid9 = clazz.GetStaticMethod("parseShort", "(Ljava/lang/String;I)S");
            parseShort_mid10 = clazz.GetStaticMethod("parseShort", "(Ljava/lang/String;)S");
            equals_mid11 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid12 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid13 = clazz.GetMethod("hashCode", "()I");
            byteValue_mid14 = clazz.GetMethod("byteValue", "()B");
            shortValue_mid15 = clazz.GetMethod("shortValue", "()S");
            intValue_mid16 = clazz.GetMethod("intValue", "()I");
            longValue_mid17 = clazz.GetMethod("longValue", "()J");
            floatValue_mid18 = clazz.GetMethod("floatValue", "()F");
            doubleValue_mid19 = clazz.GetMethod("doubleValue", "()D");
        }
        public Short(short arg0) : base(ctor0, arg0)
        {
        }
        public Short(String arg0) : base(ctor1, arg0)
        {
        }
        protected Short(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Used to wrap references returned from Java calls, as the valueOf and decode wrappers
        /// below do.
        /// </summary>
        public Short(JObject other): base(other)
        {
        }
        public static JClass JClass { get { return clazz; } }
        public static String toString(short arg0)
        {
            JMethod mid = toString_mid0; /* cached */
            String result = new String(mid.CallObject(null, arg0));
            return result;
        }

        /// <summary>
        /// The bytes are swapped on the Java side, so 0x1234 becomes 0x3412.
        /// </summary>
        public static short reverseBytes(short arg0)
        {
            JMethod mid = reverseBytes_mid1; /* cached */
            short result = mid.CallShort(null, arg0);
            return result;
        }

        public int compareTo(Object arg0)
        {
            JMethod mid = compareTo_mid2; /* cached */
            int result = mid.CallInt(this, arg0);
            return result;
        }

        public int compareTo(Short arg0)
        {
            JMethod mid = compareTo_mid3; /* cached */
            int result = mid.CallInt(this, arg0);
            return result;
        }

        /// <summary>
        /// arg1 is the radix, so valueOf("7f", 16) yields a Short holding 127.
        /// </summary>
        public static Short valueOf(String arg0, int arg1)
        {
            JMethod mid = valueOf_mid4; /* cached */
            Short result = new Short(mid.CallObject(null, arg0, arg1));
            return result;
        }

        public static Short valueOf(String arg0)
        {
            JMethod mid = valueOf_mid5; /* cached */
            Short result = new Short(mid.CallObject(null, arg0));
            return result;
        }

        public static Short valueOf(short arg0)
        {
            JMethod mid = valueOf_mid6; /* cached */
            Short result = new Short(mid.CallObject(null, arg0));
            return result;
        }

        /// <summary>
        /// Only the sign of the result matters: compare(3, 5) is negative and compare(5, 5) is
        /// zero.
        /// </summary>
        public static int compare(short arg0, short arg1)
        {
            JMethod mid = compare_mid7; /* cached */
            int result = mid.CallInt(null, arg0, arg1);
            return result;
        }

        /// <summary>
        /// Java also accepts hex and octal prefixes here, so "0x1F", "#1F" and "037" all decode to
        /// 31.
        /// </summary>
        public static Short decode(String arg0)
        {
            JMethod mid = decode_mid8; /* cached */
            Short result = new Short(mid.CallObject(null, arg0));
            return result;
        }

        /// <summary>
        /// With radix 2, parseShort("-10", 2) gives -2; Java rejects values outside -32768 to 32767
        /// rather than truncating them.
        /// </summary>
        public static short parseShort(String arg0, int arg1)
        {
            JMethod mid = parseShort_mid9; /* cached */
            short result = mid.CallShort(null, arg0, arg1);
            return result;
        }

        public static short parseShort(String arg0)
        {
            JMethod mid = parseShort_mid10; /* cached */
            short result = mid.CallShort(null, arg0);
            return result;
        }

        /// <summary>
        /// Java decides equality and is true only for another Short with the same value, so a Java
        /// Integer holding the same number compares unequal.
        /// </summary>
        public override bool equals(Object arg0)
        {
            JMethod mid = equals_mid11; /* cached */
            bool result = mid.CallBoolean(this, arg0);
            return result;
        }

        public override String toString()
        {
            String result = new String(toString_mid12.CallObject(this));
            return result;
        }

        public override int hashCode()
        {
            int result = hashCode_mid13.CallInt(this);
            return result;
        }

        /// <summary>
        /// Java narrows to the low eight bits as a signed byte, which is why the result is sbyte:
        /// 300 (0x012C) gives 44 and 200 gives -56.
        /// </summary>
        public override sbyte byteValue()
        {
            sbyte result = byteValue_mid14.CallByte(this);
            return result;
        }

        public override short shortValue()
        {
            short result = shortValue_mid15.CallShort(this);
            return result;
        }

        public override int intValue()
        {
            int result = intValue_mid16.CallInt(this);
            return result;
        }

        public override long longValue()
        {
            long result = longValue_mid17.CallLong(this);
            return result;
        }

        public override float floatValue()
        {
            float result = floatValue_mid18.CallFloat(this);
            return result;
        }

        public override double doubleValue()
        {
            double result = doubleValue_mid19.CallDouble(this);
            return result;
        }
    }
}
