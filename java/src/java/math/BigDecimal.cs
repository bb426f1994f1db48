/*
 * Exposes the Java java.math.BigDecimal class to C# through JNI: every constructor and method
 * passes its arguments to the matching Java member inside the JVM and computes nothing itself. At
 * type initialization the class handle is looked up first, then each constructor and method handle
 * is resolved by name and JNI type descriptor, and these static handles are shared by all
 * instances. An instance holds a reference to a Java object, and Java's BigDecimal is immutable,
 * so arithmetic leaves the receiver unchanged. Methods that return a BigDecimal, BigInteger or
 * String wrap the returned reference in a new C# wrapper, while numeric results come back directly
 * as C# primitives.
 */
using System;
using Caffeine.Jni;
namespace java.math {
    /// <summary>
    /// The override members below (equals, toString, hashCode, intValue, longValue, floatValue,
    /// doubleValue) each hand the call to the Java implementation rather than computing anything in
    /// C#.
    /// </summary>
    public class BigDecimal : java.lang.Number, java.lang.Comparable {
        /// <summary>
        /// This must stay before every other static field: C# runs static field initializers in
        /// textual order, and all the constructor and method handles below call
        /// clazz.GetConstructor or clazz.GetMethod, so moving this line down would leave clazz null
        /// when they run.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/math/BigDecimal");
        // Field: public static final int ROUND_UP
        // Field: public static final int ROUND_DOWN
        // Field: public static final int ROUND_CEILING
        // Field: public static final int ROUND_FLOOR
        // Field: public static final int ROUND_HALF_UP
        // Field: public static final int ROUND_HALF_DOWN
        // Field: public static final int ROUND_HALF_EVEN
        // Field: public static final int ROUND_UNNECESSARY
        public static readonly int ROUND_UP = 0;
        /// <summary>
        /// These legacy rounding codes are fixed C# values, not read from the Java class at run
        /// time. They are passed as the plain int rounding argument of setScale(int, int),
        /// divide(BigDecimal, int) and divide(BigDecimal, int, int), where Java interprets them;
        /// the RoundingMode overloads take a Java enum instead. Because they are static readonly
        /// rather than const, they cannot appear in switch case labels.
        /// </summary>
        public static readonly int ROUND_DOWN = 1;
        public static readonly int ROUND_CEILING = 2;
        public static readonly int ROUND_FLOOR = 3;
        public static readonly int ROUND_HALF_UP = 4;
        public static readonly int ROUND_HALF_DOWN = 5;
        public static readonly int ROUND_HALF_EVEN = 6;
        public static readonly int ROUND_UNNECESSARY = 7;
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;ILjava/math/MathContext;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/math/BigInteger;I)V");
        private static readonly JConstructor ctor2 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/MathContext;)V");
        private static readonly JConstructor ctor3 = clazz.GetConstructor("(Ljava/math/BigInteger;)V");
        private static readonly JConstructor ctor4 = clazz.GetConstructor("(DLjava/math/MathContext;)V");
        private static readonly JConstructor ctor5 = clazz.GetConstructor("(JLjava/math/MathContext;)V");
        private static readonly JConstructor ctor6 = clazz.GetConstructor("(J)V");
        private static readonly JConstructor ctor7 = clazz.GetConstructor("(ILjava/math/MathContext;)V");
        private static readonly JConstructor ctor8 = clazz.GetConstructor("(I)V");
        private static readonly JConstructor ctor9 = clazz.GetConstructor("([C)V");
        private static readonly JConstructor ctor10 = clazz.GetConstructor("([CIILjava/math/MathContext;)V");
        private static readonly JConstructor ctor11 = clazz.GetConstructor("([CII)V");
        private static readonly JConstructor ctor12 = clazz.GetConstructor("(D)V");
        private static readonly JConstructor ctor13 = clazz.GetConstructor("(Ljava/lang/String;Ljava/math/MathContext;)V");
        private static readonly JConstructor ctor14 = clazz.GetConstructor("(Ljava/lang/String;)V");
        private static readonly JConstructor ctor15 = clazz.GetConstructor("([CLjava/math/MathContext;)V");

        /// <summary>
        /// Wraps an existing Java reference without running any Java constructor; every method
        /// below that returns a BigDecimal uses this to wrap the object the JVM hands back.
        /// </summary>
        public BigDecimal(Caffeine.Jni.JObject other) : base(other) { }
        /// <summary>
        /// Lets a subclass create a new Java object from a chosen constructor handle and argument
        /// list, the same path the public constructors below take with their own ctor handles.
        /// </summary>
        protected BigDecimal(JConstructor ctr, params object[] args) : base(ctr, args){ }
        /// <summary>
        /// Exposes the class handle resolved when this type was initialized; the same handle backs
        /// every constructor and method lookup in this type.
        /// </summary>
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Builds unscaled × 10^-scale and then rounds it to the MathContext: unscaled 12345 with
        /// scale 2 is 123.45, and a context of precision 3 with HALF_UP turns that into 123.
        /// </summary>
        public BigDecimal(java.math.BigInteger arg0, int arg1, java.math.MathContext arg2) : base(ctor0, arg0, arg1, arg2){}
        /// <summary>
        /// Same value as the overload above, without rounding: unscaled 12345 with scale -2 gives
        /// 1.2345E+6, that is 1234500 held with a negative scale.
        /// </summary>
        public BigDecimal(java.math.BigInteger arg0, int arg1) : base(ctor1, arg0, arg1){}
        public BigDecimal(java.math.BigInteger arg0, java.math.MathContext arg1) : base(ctor2, arg0, arg1){}
        /// <summary>
        /// Wraps a BigInteger with scale 0, so 42 becomes 42 with no fraction digits.
        /// </summary>
        public BigDecimal(java.math.BigInteger arg0) : base(ctor3, arg0){}
        /// <summary>
        /// Takes the exact binary value of the double and then rounds it by the MathContext: with
        /// precision 3, 0.1 becomes 0.100, because its exact expansion 0.1000000000000000055... is
        /// cut to three significant digits.
        /// </summary>
        public BigDecimal(double arg0, java.math.MathContext arg1) : base(ctor4, arg0, arg1){}
        public BigDecimal(long arg0, java.math.MathContext arg1) : base(ctor5, arg0, arg1){}
        /// <summary>
        /// C# picks the constructor by the static type of the argument: new BigDecimal(5L) binds
        /// here and to ctor6's (J)V, while new BigDecimal(5) binds to the int overload and ctor8's
        /// (I)V; both give 5 with scale 0.
        /// </summary>
        public BigDecimal(long arg0) : base(ctor6, arg0){}
        /// <summary>
        /// An int has at most ten digits, so rounding only happens when the context precision is
        /// smaller: 123456 with precision 2 gives 1.2E+5.
        /// </summary>
        public BigDecimal(int arg0, java.math.MathContext arg1) : base(ctor7, arg0, arg1){}
        public BigDecimal(int arg0) : base(ctor8, arg0){}
        /// <summary>
        /// Parses the whole char array as decimal text in the same syntax as the String
        /// constructor: the characters 1 . 5 E 3 give 1.5E+3, which is 1500.
        /// </summary>
        public BigDecimal(char[] arg0) : base(ctor9, arg0){}
        /// <summary>
        /// The two ints are an offset and a length into the array, so only that slice is parsed:
        /// offset 2 and length 3 on "xx1.5yy" reads "1.5", which is then rounded by the
        /// MathContext.
        /// </summary>
        public BigDecimal(char[] arg0, int arg1, int arg2, java.math.MathContext arg3) : base(ctor10, arg0, arg1, arg2, arg3){}
        public BigDecimal(char[] arg0, int arg1, int arg2) : base(ctor11, arg0, arg1, arg2){}
        /// <summary>
        /// Unlike valueOf(double), this keeps the double's exact binary value: new BigDecimal(0.1)
        /// is 0.1000000000000000055511151231257827021181583404541015625, whereas valueOf(0.1) gives
        /// 0.1.
        /// </summary>
        public BigDecimal(double arg0) : base(ctor12, arg0){}
        public BigDecimal(java.lang.String arg0, java.math.MathContext arg1) : base(ctor13, arg0, arg1){}
        /// <summary>
        /// Parses decimal text with an optional exponent, and the digits after the point set the
        /// scale: "2.50" has unscaled 250 and scale 2, so under equals it is not equal to "2.5".
        /// </summary>
        public BigDecimal(java.lang.String arg0) : base(ctor14, arg0){}
        public BigDecimal(char[] arg0, java.math.MathContext arg1) : base(ctor15, arg0, arg1){}
        // Method: public java.math.BigDecimal add(java.math.BigDecimal arg0)
        private static readonly JMethod add_mid0 = clazz.GetMethod("add", "(Ljava/math/BigDecimal;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Calls the Java add through the cached handle and wraps the resulting object. The exact
        /// sum takes the larger of the two scales: 1.5 + 2.25 is 3.75 with scale 2.
        /// </summary>
        public virtual java.math.BigDecimal add(java.math.BigDecimal arg0) {
            return new java.math.BigDecimal(add_mid0.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal add(java.math.BigDecimal arg0, java.math.MathContext arg1)
        private static readonly JMethod add_mid1 = clazz.GetMethod("add", "(Ljava/math/BigDecimal;Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Rounds the sum to the context precision: 123.45 + 0.006 is 123.456, which precision 4
        /// with HALF_UP makes 123.5.
        /// </summary>
        public virtual java.math.BigDecimal add(java.math.BigDecimal arg0, java.math.MathContext arg1) {
            return new java.math.BigDecimal(add_mid1.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigDecimal abs(java.math.MathContext arg0)
        private static readonly JMethod abs_mid2 = clazz.GetMethod("abs", "(Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Takes the absolute value and then rounds it by the context: -12.345 with precision 3 and
        /// HALF_UP gives 12.3.
        /// </summary>
        public virtual java.math.BigDecimal abs(java.math.MathContext arg0) {
            return new java.math.BigDecimal(abs_mid2.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal abs()
        private static readonly JMethod abs_mid3 = clazz.GetMethod("abs", "()Ljava/math/BigDecimal;");      
        public virtual java.math.BigDecimal abs() {
            return new java.math.BigDecimal(abs_mid3.CallObject(this));
        }
        // Method: public java.math.BigDecimal pow(int arg0, java.math.MathContext arg1)
        private static readonly JMethod pow_mid4 = clazz.GetMethod("pow", "(ILjava/math/MathContext;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Raises to an integer power and rounds the result to the context precision: 1.1^2 with
        /// precision 2 gives 1.2 instead of the exact 1.21.
        /// </summary>
        public virtual java.math.BigDecimal pow(int arg0, java.math.MathContext arg1) {
            return new java.math.BigDecimal(pow_mid4.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigDecimal pow(int arg0)
        private static readonly JMethod pow_mid5 = clazz.GetMethod("pow", "(I)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Exact power whose scale is the receiver's scale times the exponent: 1.5^3 is 3.375 with
        /// scale 3, so the digit count grows with the exponent.
        /// </summary>
        public virtual java.math.BigDecimal pow(int arg0) {
            return new java.math.BigDecimal(pow_mid5.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal min(java.math.BigDecimal arg0)
        private static readonly JMethod min_mid6 = clazz.GetMethod("min", "(Ljava/math/BigDecimal;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Compares by numeric value, as compareTo does. When both values are numerically equal,
        /// Java returns the receiver, so min of 2.0 and 2.00 wraps the 2.0 object; max behaves the
        /// same way.
        /// </summary>
        public virtual java.math.BigDecimal min(java.math.BigDecimal arg0) {
            return new java.math.BigDecimal(min_mid6.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal max(java.math.BigDecimal arg0)
        private static readonly JMethod max_mid7 = clazz.GetMethod("max", "(Ljava/math/BigDecimal;)Ljava/math/BigDecimal;");      
        public virtual java.math.BigDecimal max(java.math.BigDecimal arg0) {
            return new java.math.BigDecimal(max_mid7.CallObject(this, arg0));
        }
        // Method: public int compareTo(java.math.BigDecimal arg0)
        private static readonly JMethod compareTo_mid8 = clazz.GetMethod("compareTo", "(Ljava/math/BigDecimal;)I");      
        /// <summary>
        /// Returns -1, 0 or 1 by numeric value and ignores scale: 2.0 compared with 2.00 gives 0,
        /// even though equals reports them unequal.
        /// </summary>
        public virtual int compareTo(java.math.BigDecimal arg0) {
            return compareTo_mid8.CallInt(this, arg0);
        }
        // Method: public int compareTo(java.lang.Object arg0)
        private static readonly JMethod compareTo_mid9 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");      
        /// <summary>
        /// Bound to Java's Object-typed Comparable.compareTo. That method casts its argument to
        /// BigDecimal, so a Java object of any other type raises a ClassCastException inside the
        /// Java call.
        /// </summary>
        public virtual int compareTo(java.lang.Object arg0) {
            return compareTo_mid9.CallInt(this, arg0);
        }
        // Method: static public java.math.BigDecimal valueOf(long arg0)
        private static readonly JMethod valueOf_mid10 = clazz.GetStaticMethod("valueOf", "(J)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Static Java methods have no receiver, so the call passes null where instance methods
        /// pass this; valueOf(7) gives 7 with scale 0.
        /// </summary>
        public static java.math.BigDecimal valueOf(long arg0) {
            return new java.math.BigDecimal(valueOf_mid10.CallObject(null, arg0));
        }
        // Method: static public java.math.BigDecimal valueOf(long arg0, int arg1)
        private static readonly JMethod valueOf_mid11 = clazz.GetStaticMethod("valueOf", "(JI)Ljava/math/BigDecimal;");      
        /// <summary>
        /// The long is the unscaled value and the int is the scale: valueOf(12345, 2) is 123.45,
        /// and valueOf(5, -3) is 5E+3.
        /// </summary>
        public static java.math.BigDecimal valueOf(long arg0, int arg1) {
            return new java.math.BigDecimal(valueOf_mid11.CallObject(null, arg0, arg1));
        }
        // Method: static public java.math.BigDecimal valueOf(double arg0)
        private static readonly JMethod valueOf_mid12 = clazz.GetStaticMethod("valueOf", "(D)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Converts through the double's shortest decimal text rather than its binary expansion:
        /// valueOf(0.1) is 0.1, and valueOf(2.0) is 2.0 with scale 1.
        /// </summary>
        public static java.math.BigDecimal valueOf(double arg0) {
            return new java.math.BigDecimal(valueOf_mid12.CallObject(null, arg0));
        }
        // Method: public int signum()
        private static readonly JMethod signum_mid13 = clazz.GetMethod("signum", "()I");      
        /// <summary>
        /// Returns -1, 0 or 1 by sign; zero at any scale, such as 0.000, gives 0.
        /// </summary>
        public virtual int signum() {
            return signum_mid13.CallInt(this);
        }
        // Method: public java.math.BigDecimal round(java.math.MathContext arg0)
        private static readonly JMethod round_mid14 = clazz.GetMethod("round", "(Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Rounds to the context precision: 123.456 with precision 4 gives 123.5, while precision 0
        /// leaves the value as it is.
        /// </summary>
        public virtual java.math.BigDecimal round(java.math.MathContext arg0) {
            return new java.math.BigDecimal(round_mid14.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal ulp()
        private static readonly JMethod ulp_mid15 = clazz.GetMethod("ulp", "()Ljava/math/BigDecimal;");      
        /// <summary>
        /// Returns one unit in the last place, 1 × 10^-scale: 0.01 for 123.45, and 1E+3 for 5E+3.
        /// </summary>
        public virtual java.math.BigDecimal ulp() {
            return new java.math.BigDecimal(ulp_mid15.CallObject(this));
        }
        // Method: public int scale()
        private static readonly JMethod scale_mid16 = clazz.GetMethod("scale", "()I");      
        /// <summary>
        /// A positive scale is the number of digits after the point. A negative scale folds
        /// trailing zeros into the exponent: 1.2E+3 has unscaled 12 and scale -2.
        /// </summary>
        public virtual int scale() {
            return scale_mid16.CallInt(this);
        }
        // Method: public java.math.BigInteger unscaledValue()
        private static readonly JMethod unscaledValue_mid17 = clazz.GetMethod("unscaledValue", "()Ljava/math/BigInteger;");      
        /// <summary>
        /// Together with scale(), this rebuilds the value as unscaled × 10^-scale: 123.45 gives
        /// 12345 with scale 2.
        /// </summary>
        public virtual java.math.BigInteger unscaledValue() {
            return new java.math.BigInteger(unscaledValue_mid17.CallObject(this));
        }
        // Method: public byte byteValueExact()
        private static readonly JMethod byteValueExact_mid18 = clazz.GetMethod("byteValueExact", "()B");      
        /// <summary>
        /// Java's byte is signed, hence sbyte in -128 to 127. Java throws an ArithmeticException
        /// when the value has a nonzero fraction or falls outside that range: 127.0 passes, but 128
        /// or 1.5 do not.
        /// </summary>
        public virtual sbyte byteValueExact() {
            return byteValueExact_mid18.CallByte(this);
        }
        // Method: public java.math.BigDecimal divide(java.math.BigDecimal arg0, java.math.RoundingMode arg1)
        private static readonly JMethod divide_mid19 = clazz.GetMethod("divide", "(Ljava/math/BigDecimal;Ljava/math/RoundingMode;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// The quotient keeps the receiver's scale and is rounded with the RoundingMode: 10.00 / 3
        /// with HALF_UP is 3.33.
        /// </summary>
        public virtual java.math.BigDecimal divide(java.math.BigDecimal arg0, java.math.RoundingMode arg1) {
            return new java.math.BigDecimal(divide_mid19.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigDecimal divide(java.math.BigDecimal arg0, int arg1, java.math.RoundingMode arg2)
        private static readonly JMethod divide_mid20 = clazz.GetMethod("divide", "(Ljava/math/BigDecimal;ILjava/math/RoundingMode;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// The int is the scale of the quotient: 1 / 3 with scale 4 and HALF_UP gives 0.3333.
        /// </summary>
        public virtual java.math.BigDecimal divide(java.math.BigDecimal arg0, int arg1, java.math.RoundingMode arg2) {
            return new java.math.BigDecimal(divide_mid20.CallObject(this, arg0, arg1, arg2));
        }
        // Method: public java.math.BigDecimal divide(java.math.BigDecimal arg0, int arg1)
        private static readonly JMethod divide_mid21 = clazz.GetMethod("divide", "(Ljava/math/BigDecimal;I)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Here the int is a rounding code such as ROUND_HALF_UP, not a scale, and the quotient
        /// keeps the receiver's scale. Java rejects codes outside 0 to 7 with an exception.
        /// </summary>
        public virtual java.math.BigDecimal divide(java.math.BigDecimal arg0, int arg1) {
            return new java.math.BigDecimal(divide_mid21.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigDecimal divide(java.math.BigDecimal arg0, int arg1, int arg2)
        private static readonly JMethod divide_mid22 = clazz.GetMethod("divide", "(Ljava/math/BigDecimal;II)Ljava/math/BigDecimal;");      
        /// <summary>
        /// The first int is the quotient scale and the second is the rounding code: 2 / 3 with
        /// scale 2 and ROUND_DOWN (1) gives 0.66.
        /// </summary>
        public virtual java.math.BigDecimal divide(java.math.BigDecimal arg0, int arg1, int arg2) {
            return new java.math.BigDecimal(divide_mid22.CallObject(this, arg0, arg1, arg2));
        }
        // Method: public java.math.BigDecimal divide(java.math.BigDecimal arg0)
        private static readonly JMethod divide_mid23 = clazz.GetMethod("divide", "(Ljava/math/BigDecimal;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Exact division: 1 / 4 gives 0.25, but 1 / 3 has no terminating decimal, so Java throws
        /// an ArithmeticException. Operands like that need an overload with a scale, RoundingMode
        /// or MathContext.
        /// </summary>
        public virtual java.math.BigDecimal divide(java.math.BigDecimal arg0) {
            return new java.math.BigDecimal(divide_mid23.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal divide(java.math.BigDecimal arg0, java.math.MathContext arg1)
        private static readonly JMethod divide_mid24 = clazz.GetMethod("divide", "(Ljava/math/BigDecimal;Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Rounds the quotient to the context precision, so 1 / 3 with precision 5 gives 0.33333
        /// instead of throwing.
        /// </summary>
        public virtual java.math.BigDecimal divide(java.math.BigDecimal arg0, java.math.MathContext arg1) {
            return new java.math.BigDecimal(divide_mid24.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigDecimal[] divideAndRemainder(java.math.BigDecimal arg0)
        private static readonly JMethod divideAndRemainder_mid25 = clazz.GetMethod("divideAndRemainder", "(Ljava/math/BigDecimal;)[Ljava/math/BigDecimal;");      
        /// <summary>
        /// Converts the Java array returned by the call through JObjectArray into two elements: the
        /// integer part of the quotient, then the remainder. For example, 7.5 divided by 2 gives
        /// numerically 3 and 1.5.
        /// </summary>
        public virtual java.math.BigDecimal[] divideAndRemainder(java.math.BigDecimal arg0) {
            return (java.math.BigDecimal[])new JObjectArray(divideAndRemainder_mid25.CallObject(this, arg0)).Elements;
        }
        // Method: public java.math.BigDecimal[] divideAndRemainder(java.math.BigDecimal arg0, java.math.MathContext arg1)
        private static readonly JMethod divideAndRemainder_mid26 = clazz.GetMethod("divideAndRemainder", "(Ljava/math/BigDecimal;Ljava/math/MathContext;)[Ljava/math/BigDecimal;");      
        /// <summary>
        /// Same pair, but the integer quotient is limited by the context precision; Java throws
        /// when that integer part needs more digits than the precision allows.
        /// </summary>
        public virtual java.math.BigDecimal[] divideAndRemainder(java.math.BigDecimal arg0, java.math.MathContext arg1) {
            return (java.math.BigDecimal[])new JObjectArray(divideAndRemainder_mid26.CallObject(this, arg0, arg1)).Elements;
        }
        // Method: public java.math.BigDecimal divideToIntegralValue(java.math.BigDecimal arg0)
        private static readonly JMethod divideToIntegralValue_mid27 = clazz.GetMethod("divideToIntegralValue", "(Ljava/math/BigDecimal;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Truncates the quotient toward zero: -7.5 divided by 2 gives -3, which is the same as the
        /// first element of divideAndRemainder.
        /// </summary>
        public virtual java.math.BigDecimal divideToIntegralValue(java.math.BigDecimal arg0) {
            return new java.math.BigDecimal(divideToIntegralValue_mid27.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal divideToIntegralValue(java.math.BigDecimal arg0, java.math.MathContext arg1)
        private static readonly JMethod divideToIntegralValue_mid28 = clazz.GetMethod("divideToIntegralValue", "(Ljava/math/BigDecimal;Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        public virtual java.math.BigDecimal divideToIntegralValue(java.math.BigDecimal arg0, java.math.MathContext arg1) {
            return new java.math.BigDecimal(divideToIntegralValue_mid28.CallObject(this, arg0, arg1));
        }
        // Method: public int intValueExact()
        private static readonly JMethod intValueExact_mid29 = clazz.GetMethod("intValueExact", "()I");      
        /// <summary>
        /// Unlike intValue, Java throws here when the value has a nonzero fraction or is outside
        /// the int range; 5.00 is accepted because its fraction digits are all zero.
        /// </summary>
        public virtual int intValueExact() {
            return intValueExact_mid29.CallInt(this);
        }
        // Method: public long longValueExact()
        private static readonly JMethod longValueExact_mid30 = clazz.GetMethod("longValueExact", "()J");      
        /// <summary>
        /// Same rule for the 64-bit range: 9223372036854775807 passes, and one more throws.
        /// </summary>
        public virtual long longValueExact() {
            return longValueExact_mid30.CallLong(this);
        }
        // Method: public java.math.BigDecimal movePointLeft(int arg0)
        private static readonly JMethod movePointLeft_mid31 = clazz.GetMethod("movePointLeft", "(I)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Moves the point by adding to the scale: 123.45 moved left by 2 is 1.2345, and a negative
        /// argument moves the point right instead.
        /// </summary>
        public virtual java.math.BigDecimal movePointLeft(int arg0) {
            return new java.math.BigDecimal(movePointLeft_mid31.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal movePointRight(int arg0)
        private static readonly JMethod movePointRight_mid32 = clazz.GetMethod("movePointRight", "(I)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Java keeps the result's scale at zero or above, so 1.5 moved right by 3 is 1500 with
        /// scale 0 rather than 1.5E+3; scaleByPowerOfTen keeps the negative scale.
        /// </summary>
        public virtual java.math.BigDecimal movePointRight(int arg0) {
            return new java.math.BigDecimal(movePointRight_mid32.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal multiply(java.math.BigDecimal arg0, java.math.MathContext arg1)
        private static readonly JMethod multiply_mid33 = clazz.GetMethod("multiply", "(Ljava/math/BigDecimal;Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Rounds the product to the context precision: 1.23 × 4.56 is 5.6088, which precision 3
        /// with HALF_UP makes 5.61.
        /// </summary>
        public virtual java.math.BigDecimal multiply(java.math.BigDecimal arg0, java.math.MathContext arg1) {
            return new java.math.BigDecimal(multiply_mid33.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigDecimal multiply(java.math.BigDecimal arg0)
        private static readonly JMethod multiply_mid34 = clazz.GetMethod("multiply", "(Ljava/math/BigDecimal;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Exact product whose scale is the sum of the two scales: 1.5 × 0.25 is 0.375 with scale
        /// 3.
        /// </summary>
        public virtual java.math.BigDecimal multiply(java.math.BigDecimal arg0) {
            return new java.math.BigDecimal(multiply_mid34.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal negate()
        private static readonly JMethod negate_mid35 = clazz.GetMethod("negate", "()Ljava/math/BigDecimal;");      
        /// <summary>
        /// Flips the sign and keeps the scale: 1.50 becomes -1.50.
        /// </summary>
        public virtual java.math.BigDecimal negate() {
            return new java.math.BigDecimal(negate_mid35.CallObject(this));
        }
        // Method: public java.math.BigDecimal negate(java.math.MathContext arg0)
        private static readonly JMethod negate_mid36 = clazz.GetMethod("negate", "(Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        public virtual java.math.BigDecimal negate(java.math.MathContext arg0) {
            return new java.math.BigDecimal(negate_mid36.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal plus(java.math.MathContext arg0)
        private static readonly JMethod plus_mid37 = clazz.GetMethod("plus", "(Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Returns the value rounded to the context, like round: 9.999 with precision 2 gives
        /// numerically 10.
        /// </summary>
        public virtual java.math.BigDecimal plus(java.math.MathContext arg0) {
            return new java.math.BigDecimal(plus_mid37.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal plus()
        private static readonly JMethod plus_mid38 = clazz.GetMethod("plus", "()Ljava/math/BigDecimal;");      
        /// <summary>
        /// Without a context, Java returns the receiver itself, so the new wrapper refers to the
        /// same Java object as this one.
        /// </summary>
        public virtual java.math.BigDecimal plus() {
            return new java.math.BigDecimal(plus_mid38.CallObject(this));
        }
        // Method: public int precision()
        private static readonly JMethod precision_mid39 = clazz.GetMethod("precision", "()I");      
        /// <summary>
        /// Counts the significant digits of the unscaled value: 123.45 has precision 5, 0.0012 has
        /// precision 2, and zero has precision 1.
        /// </summary>
        public virtual int precision() {
            return precision_mid39.CallInt(this);
        }
        // Method: public java.math.BigDecimal remainder(java.math.BigDecimal arg0)
        private static readonly JMethod remainder_mid40 = clazz.GetMethod("remainder", "(Ljava/math/BigDecimal;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// The remainder takes the sign of the dividend: -7 remainder 3 is -1, and 7.5 remainder 2
        /// is 1.5.
        /// </summary>
        public virtual java.math.BigDecimal remainder(java.math.BigDecimal arg0) {
            return new java.math.BigDecimal(remainder_mid40.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal remainder(java.math.BigDecimal arg0, java.math.MathContext arg1)
        private static readonly JMethod remainder_mid41 = clazz.GetMethod("remainder", "(Ljava/math/BigDecimal;Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Uses the context for the integer-quotient step, so Java throws when that quotient needs
        /// more digits than the precision allows.
        /// </summary>
        public virtual java.math.BigDecimal remainder(java.math.BigDecimal arg0, java.math.MathContext arg1) {
            return new java.math.BigDecimal(remainder_mid41.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigDecimal scaleByPowerOfTen(int arg0)
        private static readonly JMethod scaleByPowerOfTen_mid42 = clazz.GetMethod("scaleByPowerOfTen", "(I)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Only subtracts the argument from the scale and keeps the unscaled digits: 1.5 with
        /// argument 3 gives unscaled 15 and scale -2, printed as 1.5E+3.
        /// </summary>
        public virtual java.math.BigDecimal scaleByPowerOfTen(int arg0) {
            return new java.math.BigDecimal(scaleByPowerOfTen_mid42.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal setScale(int arg0, java.math.RoundingMode arg1)
        private static readonly JMethod setScale_mid43 = clazz.GetMethod("setScale", "(ILjava/math/RoundingMode;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Changes the scale and rounds any dropped digits with the RoundingMode: 1.25 to scale 1
        /// with HALF_EVEN gives 1.2. Raising the scale only appends zeros.
        /// </summary>
        public virtual java.math.BigDecimal setScale(int arg0, java.math.RoundingMode arg1) {
            return new java.math.BigDecimal(setScale_mid43.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigDecimal setScale(int arg0)
        private static readonly JMethod setScale_mid44 = clazz.GetMethod("setScale", "(I)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Accepts only scale changes that lose no nonzero digit: 1.50 to scale 1 gives 1.5, but
        /// 1.25 to scale 1 makes Java throw an ArithmeticException.
        /// </summary>
        public virtual java.math.BigDecimal setScale(int arg0) {
            return new java.math.BigDecimal(setScale_mid44.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal setScale(int arg0, int arg1)
        private static readonly JMethod setScale_mid45 = clazz.GetMethod("setScale", "(II)Ljava/math/BigDecimal;");      
        /// <summary>
        /// The second int is a legacy rounding code from the ROUND_ fields: 1.25 to scale 1 with
        /// ROUND_HALF_UP (4) gives 1.3.
        /// </summary>
        public virtual java.math.BigDecimal setScale(int arg0, int arg1) {
            return new java.math.BigDecimal(setScale_mid45.CallObject(this, arg0, arg1));
        }
        // Method: public short shortValueExact()
        private static readonly JMethod shortValueExact_mid46 = clazz.GetMethod("shortValueExact", "()S");      
        /// <summary>
        /// Java's short is a signed 16-bit type, so only integral values from -32768 to 32767 pass.
        /// </summary>
        public virtual short shortValueExact() {
            return shortValueExact_mid46.CallShort(this);
        }
        // Method: public java.math.BigDecimal stripTrailingZeros()
        private static readonly JMethod stripTrailingZeros_mid47 = clazz.GetMethod("stripTrailingZeros", "()Ljava/math/BigDecimal;");      
        /// <summary>
        /// Removes trailing zeros by lowering the scale: 1.500 becomes 1.5, and 1200 becomes
        /// 1.2E+3. This can make two values equal under equals that were unequal before.
        /// </summary>
        public virtual java.math.BigDecimal stripTrailingZeros() {
            return new java.math.BigDecimal(stripTrailingZeros_mid47.CallObject(this));
        }
        // Method: public java.math.BigDecimal subtract(java.math.BigDecimal arg0)
        private static readonly JMethod subtract_mid48 = clazz.GetMethod("subtract", "(Ljava/math/BigDecimal;)Ljava/math/BigDecimal;");      
        /// <summary>
        /// Exact difference at the larger of the two scales: 5 - 0.25 is 4.75.
        /// </summary>
        public virtual java.math.BigDecimal subtract(java.math.BigDecimal arg0) {
            return new java.math.BigDecimal(subtract_mid48.CallObject(this, arg0));
        }
        // Method: public java.math.BigDecimal subtract(java.math.BigDecimal arg0, java.math.MathContext arg1)
        private static readonly JMethod subtract_mid49 = clazz.GetMethod("subtract", "(Ljava/math/BigDecimal;Ljava/math/MathContext;)Ljava/math/BigDecimal;");      
        public virtual java.math.BigDecimal subtract(java.math.BigDecimal arg0, java.math.MathContext arg1) {
            return new java.math.BigDecimal(subtract_mid49.CallObject(this, arg0, arg1));
        }
        // Method: public java.math.BigInteger toBigInteger()
        private static readonly JMethod toBigInteger_mid50 = clazz.GetMethod("toBigInteger", "()Ljava/math/BigInteger;");      
        /// <summary>
        /// Drops the fraction without rounding: 9.99 gives 9, and -9.99 gives -9.
        /// </summary>
        public virtual java.math.BigInteger toBigInteger() {
            return new java.math.BigInteger(toBigInteger_mid50.CallObject(this));
        }
        // Method: public java.math.BigInteger toBigIntegerExact()
        private static readonly JMethod toBigIntegerExact_mid51 = clazz.GetMethod("toBigIntegerExact", "()Ljava/math/BigInteger;");      
        /// <summary>
        /// Java throws when a nonzero fraction digit would be lost; 9.00 gives 9.
        /// </summary>
        public virtual java.math.BigInteger toBigIntegerExact() {
            return new java.math.BigInteger(toBigIntegerExact_mid51.CallObject(this));
        }
        // Method: public java.lang.String toEngineeringString()
        private static readonly JMethod toEngineeringString_mid52 = clazz.GetMethod("toEngineeringString", "()Ljava/lang/String;");      
        /// <summary>
        /// Like toString, but the exponent is always a multiple of three: unscaled 12 with scale -4
        /// prints as 120E+3 instead of 1.2E+5.
        /// </summary>
        public virtual java.lang.String toEngineeringString() {
            return new java.lang.String(toEngineeringString_mid52.CallObject(this));
        }
        // Method: public java.lang.String toPlainString()
        private static readonly JMethod toPlainString_mid53 = clazz.GetMethod("toPlainString", "()Ljava/lang/String;");      
        /// <summary>
        /// Never uses an exponent: 1.2E+5 prints as 120000, and a scale of 2 keeps trailing zeros,
        /// as in 1.50.
        /// </summary>
        public virtual java.lang.String toPlainString() {
            return new java.lang.String(toPlainString_mid53.CallObject(this));
        }
        // Method: public boolean equals(java.lang.Object arg0)
        private static readonly JMethod equals_mid54 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");      
        /// <summary>
        /// Compares both value and scale, so 2.0 and 2.00 are unequal here while compareTo gives 0;
        /// numeric equality needs compareTo.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            return equals_mid54.CallBoolean(this, arg0);
        }
        // Method: public java.lang.String toString()
        private static readonly JMethod toString_mid55 = clazz.GetMethod("toString", "()Ljava/lang/String;");      
        /// <summary>
        /// Uses scientific notation for a negative scale: unscaled 12 with scale -2 prints as
        /// 1.2E+3.
        /// </summary>
        public override java.lang.String toString() {
            return new java.lang.String(toString_mid55.CallObject(this));
        }
        // Method: public int hashCode()
        private static readonly JMethod hashCode_mid56 = clazz.GetMethod("hashCode", "()I");      
        /// <summary>
        /// Matches equals, so scale takes part in it: 2.0 and 2.00 are distinct hash keys.
        /// </summary>
        public override int hashCode() {
            return hashCode_mid56.CallInt(this);
        }
        // Method: public int intValue()
        private static readonly JMethod intValue_mid57 = clazz.GetMethod("intValue", "()I");      
        /// <summary>
        /// Truncates the fraction and keeps only the low 32 bits, so overflow wraps instead of
        /// throwing as intValueExact does: 4294967297 gives 1.
        /// </summary>
        public override int intValue() {
            return intValue_mid57.CallInt(this);
        }
        // Method: public long longValue()
        private static readonly JMethod longValue_mid58 = clazz.GetMethod("longValue", "()J");      
        /// <summary>
        /// Keeps the low 64 bits of the integer part, the same wraparound as intValue at 64-bit
        /// width.
        /// </summary>
        public override long longValue() {
            return longValue_mid58.CallLong(this);
        }
        // Method: public float floatValue()
        private static readonly JMethod floatValue_mid59 = clazz.GetMethod("floatValue", "()F");      
        /// <summary>
        /// Converts to the nearest float; magnitudes beyond the float range become infinity instead
        /// of throwing.
        /// </summary>
        public override float floatValue() {
            return floatValue_mid59.CallFloat(this);
        }
        // Method: public double doubleValue()
        private static readonly JMethod doubleValue_mid60 = clazz.GetMethod("doubleValue", "()D");      
        /// <summary>
        /// Same conversion at double width: 0.1 built from the String constructor gives the double
        /// nearest to 0.1.
        /// </summary>
        public override double doubleValue() {
            return doubleValue_mid60.CallDouble(this);
        }
    }
}
