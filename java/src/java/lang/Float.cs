using System;
using Caffeine;
using Caffeine.Jni;
using java.lang;


namespace java.lang
{
    /// <summary>
    /// The Float class wraps a value of primitive type float in an object.
    /// </summary>

    public sealed class Float : Number, java.lang.Comparable
    {
        /// <summary>
        /// The Java class for the Float class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// A constant holding the positive infinity of type float.
        /// </summary>
        public static readonly float POSITIVE_INFINITY;

        /// <summary>
        /// A constant holding the negative infinity of type float.
        /// </summary>
        public static readonly float NEGATIVE_INFINITY;

        /// <summary>
        /// A Not-a-Number (NaN) value of type float.
        /// </summary>
        public static readonly float NaN;

        /// <summary>
        /// A constant holding the largest positive finite value of type float.
        /// </summary>
        public static readonly float MAX_VALUE;

        /// <summary>
        /// A constant holding the smallest positive normal value of type float.
        /// </summary>
        public static readonly float MIN_NORMAL;

        /// <summary>
        /// A constant holding the smallest positive non-zero value of type float.
        /// </summary>
        public static readonly float MIN_VALUE;

        /// <summary>
        /// Maximum exponent a finite float variable may have.
        /// </summary>
        public static readonly int MAX_EXPONENT;

        /// <summary>
        /// Minimum exponent a normalized float variable may have.
        /// </summary>
        public static readonly int MIN_EXPONENT;

        /// <summary>
        /// The number of bits used to represent a float value.
        /// </summary>
        public static readonly int SIZE;

        /// <summary>
        /// The constructor of the Float class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The constructor of the Float class.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// The constructor of the Float class.
        /// </summary>
        private static readonly JConstructor ctor2;

        /// <summary>
        /// The toString method of the Float class.
        /// </summary>
        private static readonly JMethod toString_mid0;

        /// <summary>
        /// The floatToRawIntBits method of the Float class.
        /// </summary>
        private static readonly JMethod floatToRawIntBits_mid1;

        /// <summary>
        /// The floatToIntBits method of the Float class.
        /// </summary>
        private static readonly JMethod floatToIntBits_mid2;

        /// <summary>
        /// The intBitsToFloat method of the Float class.
        /// </summary>
        private static readonly JMethod intBitsToFloat_mid3;

        /// <summary>
        /// The compareTo method of the Float class.
        /// </summary>
        private static readonly JMethod compareTo_mid4;

        /// <summary>
        /// The compareTo method of the Float class.
        /// </summary>
        private static readonly JMethod compareTo_mid5;

        /// <summary>
        /// The valueOf method of the Float class.
        /// </summary>
        private static readonly JMethod valueOf_mid6;

        /// <summary>
        /// The valueOf method of the Float class.
        /// </summary>
        private static readonly JMethod valueOf_mid7;

        /// <summary>
        /// The toHexString method of the Float class.
        /// </summary>
        private static readonly JMethod toHexString_mid8;

        /// <summary>
        /// The compare method of the Float class.
        /// </summary>
        private static readonly JMethod compare_mid9;

        /// <summary>
        /// The isNaN method of the Float class.
        /// </summary>
        private static readonly JMethod isNaN_mid10;

        /// <summary>
        /// The isNaN method of the Float class.
        /// </summary>
        private static readonly JMethod isNaN_mid11;

        /// <summary>
        /// The isInfinite method of the Float class.
        /// </summary>
        private static readonly JMethod isInfinite_mid12;

        /// <summary>
        /// The isInfinite method of the Float class.
        /// </summary>
        private static readonly JMethod isInfinite_mid13;

        /// <summary>
        /// The parseFloat method of the Float class.
        /// </summary>
        private static readonly JMethod parseFloat_mid14;

        /// <summary>
        /// The equals method of the Float class.
        /// </summary>
        private static readonly JMethod equals_mid15;

        /// <summary>
        /// The toString method of the Float class.
        /// </summary>
        private static readonly JMethod toString_mid16;

        /// <summary>
        /// The hashCode method of the Float class.
        /// </summary>
        private static readonly JMethod hashCode_mid17;

        /// <summary>
        /// The byteValue method of the Float class.
        /// </summary>
        private static readonly JMethod byteValue_mid18;

        /// <summary>
        /// The shortValue method of the Float class.
        /// </summary>
        private static readonly JMethod shortValue_mid19;

        /// <summary>
        /// The intValue method of the Float class.
        /// </summary>
        private static readonly JMethod intValue_mid20;

        /// <summary>
        /// The longValue method of the Float class.
        /// </summary>
        private static readonly JMethod longValue_mid21;

        /// <summary>
        /// The floatValue method of the Float class.
        /// </summary>
        private static readonly JMethod floatValue_mid22;

        /// <summary>
        /// The doubleValue method of the Float class.
        /// </summary>
        private static readonly JMethod doubleValue_mid23;

        /// <summary>
        /// Initializes the Float class.
        /// </summary>
        static Float()
        {
            // These constants are set on the .NET side and never read from the Java class, so they
            // must be kept equal to the Java values by hand.
            POSITIVE_INFINITY = float.PositiveInfinity;
            NEGATIVE_INFINITY = float.NegativeInfinity;
            NaN = float.NaN;
            MAX_VALUE = float.MaxValue;
            // The smallest positive normal float is 2^-126.
            MIN_NORMAL = 1.17549435E-38f;
            // In .NET, float.Epsilon is the smallest positive subnormal float (about 1.4E-45),
            // which matches Java MIN_VALUE; it is not the machine epsilon.
            MIN_VALUE = float.Epsilon;
            // These are unbiased exponents: a normal float has an exponent from -126 to 127.
            MAX_EXPONENT = 127;
            MIN_EXPONENT = -126;
            SIZE = 32;
            clazz = Caffeine.Jni.JClass.ForName("java/lang/Float");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(D)V");
            ctor2 = clazz.GetConstructor("(F)V");
            // Static methods are resolved with GetStaticMethod and called with a null target;
            // mixing the two lookups would fail at initialization.
            toString_mid0 = clazz.GetStaticMethod("toString", "(F)Ljava/lang/String;");
            floatToRawIntBits_mid1 = clazz.GetStaticMethod("floatToRawIntBits", "(F)I");
            floatToIntBits_mid2 = clazz.GetStaticMethod("floatToIntBits", "(F)I");
            intBitsToFloat_mid3 = clazz.GetStaticMethod("intBitsToFloat", "(I)F");
            compareTo_mid4 = clazz.GetMethod("compareTo", "(Ljava/lang/Float;)I");
            // Both compareTo overloads exist in the Java class, the Object form being the one
            // Comparable declares, so both are looked up.
            compareTo_mid5 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            valueOf_mid6 = clazz.GetStaticMethod("valueOf", "(F)Ljava/lang/Float;");
            valueOf_mid7 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/Float;");
            toHexString_mid8 = clazz.GetStaticMethod("toHexString", "(F)Ljava/lang/String;");
            compare_mid9 = clazz.GetStaticMethod("compare", "(FF)I");
            isNaN_mid10 = clazz.GetStaticMethod("isNaN", "(F)Z");
            isNaN_mid11 = clazz.GetMethod("isNaN", "()Z");
            isInfinite_mid12 = clazz.GetStaticMethod("isInfinite", "(F)Z");
            isInfinite_mid13 = clazz.GetMethod("isInfinite", "()Z");
            parseFloat_mid14 = clazz.GetStaticMethod("parseFloat", "(Ljava/lang/String;)F");
            equals_mid15 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid16 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid17 = clazz.GetMethod("hashCode", "()I");
            byteValue_mid18 = clazz.GetMethod("byteValue", "()B");
            shortValue_mid19 = clazz.GetMethod("shortValue", "()S");
            intValue_mid20 = clazz.GetMethod("intValue", "()I");
            longValue_mid21 = clazz.GetMethod("longValue", "()J");
            floatValue_mid22 = clazz.GetMethod("floatValue", "()F");
            doubleValue_mid23 = clazz.GetMethod("doubleValue", "()D");
        }

        /// <summary>
        /// Constructs an instance of the Float class.
        /// </summary>

        public Float(String arg0) : base(ctor0, new object[]{arg0})
        {
        }

        /// <summary>
        /// Constructs an instance of the Float class.
        /// </summary>

        public Float(double arg0) : base(ctor1, new object[]{arg0})
        {
        }

        /// <summary>
        /// Constructs an instance of the Float class.
        /// </summary>

        public Float(float arg0) : base(ctor2, new object[]{arg0})
        {
        }

        /// <summary>
        /// Constructs an instance of the Float class.
        /// </summary>

        protected Float(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the Float class.
        /// </summary>

        public Float(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Gets the JClass for the class.
        /// </summary>

        public static JClass JClass {
            // Returns the class handle cached at type initialization.
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Returns a String object representing the specified float.
        /// </summary>

        public static String toString(float arg0)
        {
            // Null is passed as the target because the Java method is static.
            String ret = new String(toString_mid0.CallObject((Caffeine.Jni.JObject)null, arg0));
            return ret;
        }

        /// <summary>
        /// Returns a representation of the specified floating-point value according to the
        /// IEEE 754 floating-point "single format" bit layout, preserving Not-a-Number (NaN) values.
        /// </summary>

        public static int floatToRawIntBits(float arg0)
        {
            // Unlike floatToIntBits, this keeps the exact NaN bit pattern.
            int ret = floatToRawIntBits_mid1.CallInt((Caffeine.Jni.JObject)null, arg0);
            return ret;
        }

        /// <summary>
        /// Returns a representation of the specified floating-point value according to the
        /// IEEE 754 floating-point "single format" bit layout.
        /// </summary>

        public static int floatToIntBits(float arg0)
        {
            // All NaN inputs collapse to one canonical bit pattern here, so two different NaNs
            // give the same result.
            int ret = floatToIntBits_mid2.CallInt((Caffeine.Jni.JObject)null, arg0);
            return ret;
        }

        /// <summary>
        /// Returns the float value corresponding to a given bit representation.
        /// </summary>

        public static float intBitsToFloat(int arg0)
        {
            // Any 32-bit pattern is accepted; patterns in the NaN range give a NaN.
            float ret = intBitsToFloat_mid3.CallFloat((Caffeine.Jni.JObject)null, arg0);
            return ret;
        }

        /// <summary>
        /// Compares two Float objects numerically.
        /// </summary>

        public int compareTo(Float arg0)
        {
            // Java orders -0.0 before 0.0 and NaN above every other value, including positive
            // infinity.
            int ret = compareTo_mid4.CallInt(this, arg0);
            return ret;
        }

        /// <summary>
        /// Compares this Float object to another object.
        /// </summary>

        public int compareTo(Object arg0)
        {
            // Passing an object that is not a Float makes the Java side throw a
            // ClassCastException.
            int ret = compareTo_mid5.CallInt(this, arg0);
            return ret;
        }

        /// <summary>
        /// Returns a Float instance representing the specified float value.
        /// </summary>

        public static Float valueOf(float arg0)
        {
            Float ret = new Float(valueOf_mid6.CallObject((Caffeine.Jni.JObject)null, arg0));
            return ret;
        }

        /// <summary>
        /// Returns a Float object holding the float value represented by the argument string s.
        /// </summary>

        public static Float valueOf(String arg0)
        {
            Float ret = new Float(valueOf_mid7.CallObject((Caffeine.Jni.JObject)null, arg0));
            return ret;
        }

        /// <summary>
        /// Returns a hexadecimal string representation of the float argument.
        /// </summary>

        public static String toHexString(float arg0)
        {
            String ret = new String(toHexString_mid8.CallObject((Caffeine.Jni.JObject)null, arg0));
            return ret;
        }

        /// <summary>
        /// Compares the two specified float values.
        /// </summary>

        public static int compare(float arg0, float arg1)
        {
            // Returns negative, zero or positive, with the same ordering of NaN and -0.0 that
            // compareTo uses.
            int ret = compare_mid9.CallInt((Caffeine.Jni.JObject)null, arg0, arg1);
            return ret;
        }

        /// <summary>
        /// Returns true if the specified number is a Not-a-Number (NaN) value, false otherwise.
        /// </summary>

        public static bool isNaN(float arg0)
        {
            // Each check is a call across the bridge; a local float.IsNaN gives the same answer
            // without one.
            bool ret = isNaN_mid10.CallBoolean((Caffeine.Jni.JObject)null, arg0);
            return ret;
        }

        /// <summary>
        /// Returns true if this Float value is a Not-a-Number (NaN), false otherwise.
        /// </summary>

        public bool isNaN()
        {
            bool ret = isNaN_mid11.CallBoolean(this);
            return ret;
        }

        /// <summary>
        /// Returns true if the specified number is infinitely large in magnitude, false otherwise.
        /// </summary>

        public static bool isInfinite(float arg0)
        {
            bool ret = isInfinite_mid12.CallBoolean((Caffeine.Jni.JObject)null, arg0);
            return ret;
        }

        /// <summary>
        /// Returns true if this Float value is infinitely large in magnitude, false otherwise.
        /// </summary>

        public bool isInfinite()
        {
            bool ret = isInfinite_mid13.CallBoolean(this);
            return ret;
        }

        /// <summary>
        /// Returns a new float initialized to the value represented by the specified String, as
        /// performed by the valueOf method of class Float.
        /// </summary>

        public static float parseFloat(String arg0)
        {
            // Malformed text makes Java throw NumberFormatException; leading and trailing
            // whitespace is trimmed first.
            float ret = parseFloat_mid14.CallFloat((Caffeine.Jni.JObject)null, arg0);
            return ret;
        }

        /// <summary>
        /// Compares this object against the specified object.
        /// </summary>

        public override bool equals(Object arg0)
        {
            // Java equality compares bit patterns, so NaN equals NaN while 0.0 and -0.0 are not
            // equal.
            bool ret = equals_mid15.CallBoolean(this, arg0);
            return ret;
        }

        /// <summary>
        /// Returns a String object representing this Float's value.
        /// </summary>

        public override String toString()
        {
            String ret = new String(toString_mid16.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Returns a hash code for this Float object.
        /// </summary>

        public override int hashCode()
        {
            int ret = hashCode_mid17.CallInt(this);
            return ret;
        }

        /// <summary>
        /// Returns the value of this Float as a byte (by casting to a byte).
        /// </summary>

        public override sbyte byteValue()
        {
            // Java bytes are signed, so the result is held as sbyte; for example 200.7f becomes
            // 200 as an int, which is -56 as a byte.
            sbyte ret = byteValue_mid18.CallByte(this);
            return ret;
        }

        /// <summary>
        /// Returns the value of this Float as a short (by casting to a short).
        /// </summary>

        public override short shortValue()
        {
            short ret = shortValue_mid19.CallShort(this);
            return ret;
        }

        /// <summary>
        /// Returns the value of this Float as an int (by casting to type int).
        /// </summary>

        public override int intValue()
        {
            // Java truncates toward zero, clamps out-of-range values to the int limits and maps
            // NaN to 0.
            int ret = intValue_mid20.CallInt(this);
            return ret;
        }

        /// <summary>
        /// Returns the value of this Float as a long (by casting to type long).
        /// </summary>

        public override long longValue()
        {
            long ret = longValue_mid21.CallLong(this);
            return ret;
        }

        /// <summary>
        /// Returns the float value of this Float object.
        /// </summary>

        public override float floatValue()
        {
            float ret = floatValue_mid22.CallFloat(this);
            return ret;
        }

        /// <summary>
        /// Returns the double value of this Float object.
        /// </summary>

        public override double doubleValue()
        {
            double ret = doubleValue_mid23.CallDouble(this);
            return ret;
        }
    }
}
