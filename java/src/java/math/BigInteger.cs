/*
 * Mirrors Java's java.math.BigInteger in C# by forwarding every operation over JNI to a Java
 * object. The static constructor resolves the class once, looks up six constructors and forty-five
 * methods by name and JNI descriptor, and caches each handle in a static field. C# runs it before
 * the first instance is built or any static member is used. Each public constructor hands one
 * cached JConstructor and its boxed arguments to the base wrapper. Each method calls its handle on
 * the wrapped object, or with null for static ones, and wraps any returned Java object or array in
 * a new C# wrapper.
 */
using async = System.Threading.Tasks;
namespace java.math
{
    public class BigInteger : java.lang.Number, java.lang.Comparable
    {
        static BigInteger()
        {
            global::Caffeine.Jni.JClass localClass; localClass = global::Caffeine.Jni.JClass.ForName("java/math/BigInteger");
            ctor0 = localClass.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = localClass.GetConstructor("(ILjava/util/Random;)V");
            ctor2 = localClass.GetConstructor("(IILjava/util/Random;)V");
            ctor3 = localClass.GetConstructor("([B)V");
            ctor4 = localClass.GetConstructor("(I[B)V");
            ctor5 = localClass.GetConstructor("(Ljava/lang/String;I)V");
            add_mid0 = localClass.GetMethod("add", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            bitCount_mid1 = localClass.GetMethod("bitCount", "()I");
            toString_mid2 = localClass.GetMethod("toString", "(I)Ljava/lang/String;");
            abs_mid3 = localClass.GetMethod("abs", "()Ljava/math/BigInteger;");
            pow_mid4 = localClass.GetMethod("pow", "(I)Ljava/math/BigInteger;");
            min_mid5 = localClass.GetMethod("min", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            max_mid6 = localClass.GetMethod("max", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            compareTo_mid7 = localClass.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            compareTo_mid8 = localClass.GetMethod("compareTo", "(Ljava/math/BigInteger;)I");
            // valueOf is static in Java, so it is resolved with GetStaticMethod and later invoked
            // with null instead of an instance; probablePrime below is handled the same way.
            valueOf_mid9 = localClass.GetStaticMethod("valueOf", "(J)Ljava/math/BigInteger;");
            signum_mid10 = localClass.GetMethod("signum", "()I");
            and_mid11 = localClass.GetMethod("and", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            andNot_mid12 = localClass.GetMethod("andNot", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            or_mid13 = localClass.GetMethod("or", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            toByteArray_mid14 = localClass.GetMethod("toByteArray", "()[B");
            xor_mid15 = localClass.GetMethod("xor", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            bitLength_mid16 = localClass.GetMethod("bitLength", "()I");
            divide_mid17 = localClass.GetMethod("divide", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            divideAndRemainder_mid18 = localClass.GetMethod("divideAndRemainder", "(Ljava/math/BigInteger;)[Ljava/math/BigInteger;");
            multiply_mid19 = localClass.GetMethod("multiply", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            negate_mid20 = localClass.GetMethod("negate", "()Ljava/math/BigInteger;");
            remainder_mid21 = localClass.GetMethod("remainder", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            subtract_mid22 = localClass.GetMethod("subtract", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            testBit_mid23 = localClass.GetMethod("testBit", "(I)Z");
            clearBit_mid24 = localClass.GetMethod("clearBit", "(I)Ljava/math/BigInteger;");
            flipBit_mid25 = localClass.GetMethod("flipBit", "(I)Ljava/math/BigInteger;");
            gcd_mid26 = localClass.GetMethod("gcd", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            getLowestSetBit_mid27 = localClass.GetMethod("getLowestSetBit", "()I");
            isProbablePrime_mid28 = localClass.GetMethod("isProbablePrime", "(I)Z");
            mod_mid29 = localClass.GetMethod("mod", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            modInverse_mid30 = localClass.GetMethod("modInverse", "(Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            modPow_mid31 = localClass.GetMethod("modPow", "(Ljava/math/BigInteger;Ljava/math/BigInteger;)Ljava/math/BigInteger;");
            nextProbablePrime_mid32 = localClass.GetMethod("nextProbablePrime", "()Ljava/math/BigInteger;");
            not_mid33 = localClass.GetMethod("not", "()Ljava/math/BigInteger;");
            probablePrime_mid34 = localClass.GetStaticMethod("probablePrime", "(ILjava/util/Random;)Ljava/math/BigInteger;");
            setBit_mid35 = localClass.GetMethod("setBit", "(I)Ljava/math/BigInteger;");
            shiftLeft_mid36 = localClass.GetMethod("shiftLeft", "(I)Ljava/math/BigInteger;");
            shiftRight_mid37 = localClass.GetMethod("shiftRight", "(I)Ljava/math/BigInteger;");
            equals_mid38 = localClass.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid39 = localClass.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid40 = localClass.GetMethod("hashCode", "()I");
            intValue_mid41 = localClass.GetMethod("intValue", "()I");
            longValue_mid42 = localClass.GetMethod("longValue", "()J");
            floatValue_mid43 = localClass.GetMethod("floatValue", "()F");
            doubleValue_mid44 = localClass.GetMethod("doubleValue", "()D");
            clazz = localClass;
        }
        
        /// <summary>
        /// Class handle set at the end of the static constructor and returned by JClass.
        /// </summary>
        private static global::Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// Builds a Java BigInteger from decimal text through ctor0; for example, "-42" yields a
        /// wrapper whose toString() returns "-42".
        /// </summary>
        public BigInteger(global::java.lang.String arg0) : 
                base(ctor0, new object[] {
                    arg0}) {
        }
        
        /// <summary>
        /// Runs the (int, Random) Java constructor, which picks a random value from 0 to 2^arg0 -
        /// 1, so arg0 = 3 gives one of 0 through 7.
        /// </summary>
        public BigInteger(int arg0, global::java.util.Random arg1) : 
                base(ctor1, new object[] {
                    arg0, arg1}) {
        }
        
        /// <summary>
        /// Runs the (int, int, Random) Java constructor for a random probable prime of bit length
        /// arg0 with certainty arg1; for example, arg0 = 8 yields a value from 128 to 255.
        /// </summary>
        public BigInteger(int arg0, int arg1, global::java.util.Random arg2) : 
                base(ctor2, new object[] {
                    arg0, arg1, arg2}) {
        }
        
        /// <summary>
        /// Reads arg0 as a big-endian two's-complement number: {0x00, 0xFF} gives 255, while {0xFF}
        /// alone gives -1.
        /// </summary>
        public BigInteger(byte[] arg0) : 
                base(ctor3, new object[] {
                    arg0}) {
        }
        
        /// <summary>
        /// Takes a sign (-1, 0 or 1) and a big-endian unsigned magnitude: sign -1 with {0x01, 0x00}
        /// gives -256.
        /// </summary>
        public BigInteger(int arg0, byte[] arg1) : 
                base(ctor4, new object[] {
                    arg0, arg1}) {
        }
        
        /// <summary>
        /// Parses text in radix arg1: ("ff", 16) gives 255 and ("-101", 2) gives -5.
        /// </summary>
        public BigInteger(global::java.lang.String arg0, int arg1) : 
                base(ctor5, new object[] {
                    arg0, arg1}) {
        }
        
        /// <summary>
        /// Lets subclasses pass their own JConstructor and arguments straight to the base wrapper.
        /// </summary>
        protected BigInteger(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps an existing Java object. Every method below that returns a BigInteger builds its
        /// result this way, so results are new wrappers and never this instance.
        /// </summary>
        public BigInteger(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>
        /// Returns the cached class handle; reading it on first use also triggers the static
        /// constructor.
        /// </summary>
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Java BigInteger values are immutable, so this method and the other arithmetic and bit
        /// methods here return a new value and leave this one unchanged; 7 add 5 gives 12 while 7
        /// stays 7.
        /// </summary>
        public virtual global::java.math.BigInteger add(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = add_mid0.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Counts bits that differ from the sign bit: 7 (binary 111) gives 3, and -1, whose bits
        /// all match its sign, gives 0.
        /// </summary>
        public virtual int bitCount() {
            int __ret;
            try {
                __ret = bitCount_mid1.CallInt(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Formats the value in the given radix with no prefix: 255 in radix 16 gives "ff", and -5
        /// in radix 2 gives "-101".
        /// </summary>
        public virtual global::java.lang.String toString(int arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = toString_mid2.CallObject(this, new object[] {
                            arg0});
                return new global::java.lang.String(__jobject);
            } finally {
            }
        }
        
        public virtual global::java.math.BigInteger abs() {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = abs_mid3.CallObject(this);
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Raises the value to a non-negative int exponent: 2 pow 10 gives 1024. Java rejects a
        /// negative exponent.
        /// </summary>
        public virtual global::java.math.BigInteger pow(int arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = pow_mid4.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Returns the smaller of the two as a fresh wrapper, even when that is this value: 3 min
        /// -4 gives -4.
        /// </summary>
        public virtual global::java.math.BigInteger min(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = min_mid5.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        public virtual global::java.math.BigInteger max(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = max_mid6.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Calls the Object-typed Java compareTo, which casts its argument to BigInteger, so an
        /// argument of another Java type fails there.
        /// </summary>
        public virtual int compareTo(global::java.lang.Object arg0) {
            int __ret;
            try {
                __ret = compareTo_mid7.CallInt(this, new object[] {
                            arg0});
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// C# picks this overload for a BigInteger argument because it is more specific: 3
        /// compareTo 5 gives -1, and 5 compareTo 5 gives 0.
        /// </summary>
        public virtual int compareTo(global::java.math.BigInteger arg0) {
            int __ret;
            try {
                __ret = compareTo_mid8.CallInt(this, new object[] {
                            arg0});
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Static factory: null stands in for the instance, and 'new' hides an inherited member of
        /// the same name. valueOf(-3) gives -3.
        /// </summary>
        public static new global::java.math.BigInteger valueOf(long arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = valueOf_mid9.CallObject(null, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Returns -1, 0 or 1 by sign: -8 gives -1 and 0 gives 0.
        /// </summary>
        public virtual int signum() {
            int __ret;
            try {
                __ret = signum_mid10.CallInt(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Bitwise operations act on the infinite two's-complement form: 12 and 10 gives 8 (1100
        /// &amp; 1010), and -1 and 10 gives 10.
        /// </summary>
        public virtual global::java.math.BigInteger and(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = and_mid11.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Computes this &amp; ~arg0: 12 andNot 10 gives 4, clearing bit 3, which both values set.
        /// </summary>
        public virtual global::java.math.BigInteger andNot(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = andNot_mid12.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// 12 or 10 gives 14 (binary 1110).
        /// </summary>
        public virtual global::java.math.BigInteger or(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = or_mid13.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Returns the minimal big-endian two's-complement bytes: 255 gives {0x00, 0xFF}, where the
        /// leading zero keeps the value positive, and 0 gives a single 0x00.
        /// </summary>
        public virtual byte[] toByteArray() {
            global::Caffeine.Jni.JObject __jobject;
            global::Caffeine.Jni.JByteArray __jarr;
            try {
                __jobject = toByteArray_mid14.CallObject(this);
                __jarr = new global::Caffeine.Jni.JByteArray(__jobject);
                // The cast through object defers the type check to run time, so Elements must hold
                // an array the runtime accepts as byte[].
                return (byte[])(object)__jarr.Elements;
            } finally {
            }
        }
        
        /// <summary>
        /// 12 xor 10 gives 6 (binary 0110).
        /// </summary>
        public virtual global::java.math.BigInteger xor(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = xor_mid15.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Returns the bits needed, excluding the sign bit: 255 gives 8, 256 gives 9, and both 0
        /// and -1 give 0.
        /// </summary>
        public virtual int bitLength() {
            int __ret;
            try {
                __ret = bitLength_mid16.CallInt(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Truncates toward zero: 7 divide 2 gives 3, and -7 divide 2 gives -3. Java rejects a zero
        /// divisor.
        /// </summary>
        public virtual global::java.math.BigInteger divide(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = divide_mid17.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Java returns two elements, quotient then remainder, with the same rounding as divide and
        /// remainder: 17 by 5 gives [3, 2].
        /// </summary>
        public virtual global::java.math.BigInteger[] divideAndRemainder(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            global::Caffeine.Jni.JObjectArray __jarr;
            try {
                __jobject = divideAndRemainder_mid18.CallObject(this, new object[] {
                            arg0});
                __jarr = new global::Caffeine.Jni.JObjectArray(__jobject);
                // Casting through object defers the check to run time, so the array Elements holds
                // must be a BigInteger[] or of a derived element type.
                return (global::java.math.BigInteger[])(object)__jarr.Elements;
            } finally {
            }
        }
        
        public virtual global::java.math.BigInteger multiply(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = multiply_mid19.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        public virtual global::java.math.BigInteger negate() {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = negate_mid20.CallObject(this);
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// The result takes the dividend's sign, unlike mod: -7 remainder 3 gives -1.
        /// </summary>
        public virtual global::java.math.BigInteger remainder(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = remainder_mid21.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// 5 subtract 8 gives -3.
        /// </summary>
        public virtual global::java.math.BigInteger subtract(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = subtract_mid22.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Bit indexes count from 0 at the least significant end: 12 (1100) gives true for index 2
        /// and false for index 0. Negative values read as two's complement, so -1 is true at every
        /// index.
        /// </summary>
        public virtual bool testBit(int arg0) {
            bool __ret;
            try {
                __ret = testBit_mid23.CallBoolean(this, new object[] {
                            arg0});
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// 12 clearBit 3 gives 4.
        /// </summary>
        public virtual global::java.math.BigInteger clearBit(int arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = clearBit_mid24.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// 12 flipBit 0 gives 13, and 12 flipBit 2 gives 8.
        /// </summary>
        public virtual global::java.math.BigInteger flipBit(int arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = flipBit_mid25.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// gcd of 12 and 18 gives 6. The result is never negative, and gcd of 0 and 0 is 0.
        /// </summary>
        public virtual global::java.math.BigInteger gcd(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = gcd_mid26.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Returns the index of the rightmost one bit: 12 gives 2, 1 gives 0, and 0, which has no
        /// one bit, gives -1.
        /// </summary>
        public virtual int getLowestSetBit() {
            int __ret;
            try {
                __ret = getLowestSetBit_mid27.CallInt(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// A true result may be wrong with probability at most 2^-arg0, while false is always
        /// correct. An arg0 of 0 or less makes Java return true.
        /// </summary>
        public virtual bool isProbablePrime(int arg0) {
            bool __ret;
            try {
                __ret = isProbablePrime_mid28.CallBoolean(this, new object[] {
                            arg0});
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// The modulus must be positive, and the result lies in 0 to arg0 - 1: -7 mod 3 gives 2,
        /// where remainder gives -1.
        /// </summary>
        public virtual global::java.math.BigInteger mod(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = mod_mid29.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// 3 modInverse 11 gives 4, since 3 × 4 = 12 leaves 1. Java rejects the call when no
        /// inverse exists, as for 2 modulo 4.
        /// </summary>
        public virtual global::java.math.BigInteger modInverse(global::java.math.BigInteger arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = modInverse_mid30.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Computes this^arg0 mod arg1 without forming the full power, passing exponent then
        /// modulus: 4 modPow(13, 497) gives 445.
        /// </summary>
        public virtual global::java.math.BigInteger modPow(global::java.math.BigInteger arg0, global::java.math.BigInteger arg1) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = modPow_mid31.CallObject(this, new object[] {
                            arg0,
                            arg1});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Returns the first integer above this value that is probably prime: 14 gives 17. Java
        /// rejects negative values.
        /// </summary>
        public virtual global::java.math.BigInteger nextProbablePrime() {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = nextProbablePrime_mid32.CallObject(this);
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Equals -this - 1: not 5 gives -6, and not -1 gives 0.
        /// </summary>
        public virtual global::java.math.BigInteger not() {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = not_mid33.CallObject(this);
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Static like valueOf, so null is passed as the instance. arg0 is the bit length and arg1
        /// the random source; for example, 8 gives a probable prime from 128 to 255.
        /// </summary>
        public static global::java.math.BigInteger probablePrime(int arg0, global::java.util.Random arg1) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = probablePrime_mid34.CallObject(null, new object[] {
                            arg0,
                            arg1});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// 12 setBit 0 gives 13; setting a bit that is already set returns an equal value.
        /// </summary>
        public virtual global::java.math.BigInteger setBit(int arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = setBit_mid35.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Multiplies by 2^arg0: 5 shiftLeft 3 gives 40. A negative count shifts right instead.
        /// </summary>
        public virtual global::java.math.BigInteger shiftLeft(int arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = shiftLeft_mid36.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Rounds toward negative infinity, unlike divide: -5 shiftRight 1 gives -3, whereas -5
        /// divide 2 gives -2.
        /// </summary>
        public virtual global::java.math.BigInteger shiftRight(int arg0) {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = shiftRight_mid37.CallObject(this, new object[] {
                            arg0});
                return new global::java.math.BigInteger(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// Java equals is true only for another BigInteger of the same value, so values that
        /// compareTo reports as equal are also equal here.
        /// </summary>
        public override bool equals(global::java.lang.Object arg0) {
            bool __ret;
            try {
                __ret = equals_mid38.CallBoolean(this, new object[] {
                            arg0});
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Returns decimal text, the same as toString(10): -255 gives "-255".
        /// </summary>
        public override global::java.lang.String toString() {
            global::Caffeine.Jni.JObject __jobject;
            try {
                __jobject = toString_mid39.CallObject(this);
                return new global::java.lang.String(__jobject);
            } finally {
            }
        }
        
        /// <summary>
        /// The hash comes from the Java side, so equal values give equal hashes, consistent with
        /// equals.
        /// </summary>
        public override int hashCode() {
            int __ret;
            try {
                __ret = hashCode_mid40.CallInt(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Keeps only the low 32 bits: 2^32 + 5 gives 5, and 2^31 gives -2147483648.
        /// </summary>
        public override int intValue() {
            int __ret;
            try {
                __ret = intValue_mid41.CallInt(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Keeps only the low 64 bits, so 2^64 + 1 gives 1.
        /// </summary>
        public override long longValue() {
            long __ret;
            try {
                __ret = longValue_mid42.CallLong(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Rounds to the nearest float; values beyond float range become infinity.
        /// </summary>
        public override float floatValue() {
            float __ret;
            try {
                __ret = floatValue_mid43.CallFloat(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Same rounding as floatValue at double precision, so integers above 2^53 may lose low
        /// digits.
        /// </summary>
        public override double doubleValue() {
            double __ret;
            try {
                __ret = doubleValue_mid44.CallDouble(this);
                return __ret;
            } finally {
            }
        }
        
        /// <summary>
        /// Constructor handles numbered in the order of the GetConstructor calls in the static
        /// constructor; each public constructor uses the one whose descriptor matches its
        /// parameters.
        /// </summary>
        private static global::Caffeine.Jni.JConstructor ctor0;
        
        private static global::Caffeine.Jni.JConstructor ctor1;
        
        private static global::Caffeine.Jni.JConstructor ctor2;
        
        private static global::Caffeine.Jni.JConstructor ctor3;
        
        private static global::Caffeine.Jni.JConstructor ctor4;
        
        private static global::Caffeine.Jni.JConstructor ctor5;
        
        /// <summary>
        /// Method handles, one per Java method, numbered in lookup order. The suffix keeps
        /// overloads apart, such as the two toString and two compareTo handles.
        /// </summary>
        private static global::Caffeine.Jni.JMethod add_mid0;
        
        private static global::Caffeine.Jni.JMethod bitCount_mid1;
        
        private static global::Caffeine.Jni.JMethod toString_mid2;
        
        private static global::Caffeine.Jni.JMethod abs_mid3;
        
        private static global::Caffeine.Jni.JMethod pow_mid4;
        
        private static global::Caffeine.Jni.JMethod min_mid5;
        
        private static global::Caffeine.Jni.JMethod max_mid6;
        
        private static global::Caffeine.Jni.JMethod compareTo_mid7;
        
        private static global::Caffeine.Jni.JMethod compareTo_mid8;
        
        private static global::Caffeine.Jni.JMethod valueOf_mid9;
        
        private static global::Caffeine.Jni.JMethod signum_mid10;
        
        private static global::Caffeine.Jni.JMethod and_mid11;
        
        private static global::Caffeine.Jni.JMethod andNot_mid12;
        
        private static global::Caffeine.Jni.JMethod or_mid13;
        
        private static global::Caffeine.Jni.JMethod toByteArray_mid14;
        
        private static global::Caffeine.Jni.JMethod xor_mid15;
        
        private static global::Caffeine.Jni.JMethod bitLength_mid16;
        
        private static global::Caffeine.Jni.JMethod divide_mid17;
        
        private static global::Caffeine.Jni.JMethod divideAndRemainder_mid18;
        
        private static global::Caffeine.Jni.JMethod multiply_mid19;
        
        private static global::Caffeine.Jni.JMethod negate_mid20;
        
        private static global::Caffeine.Jni.JMethod remainder_mid21;
        
        private static global::Caffeine.Jni.JMethod subtract_mid22;
        
        private static global::Caffeine.Jni.JMethod testBit_mid23;
        
        private static global::Caffeine.Jni.JMethod clearBit_mid24;
        
        private static global::Caffeine.Jni.JMethod flipBit_mid25;
        
        private static global::Caffeine.Jni.JMethod gcd_mid26;
        
        private static global::Caffeine.Jni.JMethod getLowestSetBit_mid27;
        
        private static global::Caffeine.Jni.JMethod isProbablePrime_mid28;
        
        private static global::Caffeine.Jni.JMethod mod_mid29;
        
        private static global::Caffeine.Jni.JMethod modInverse_mid30;
        
        private static global::Caffeine.Jni.JMethod modPow_mid31;
        
        private static global::Caffeine.Jni.JMethod nextProbablePrime_mid32;
        
        private static global::Caffeine.Jni.JMethod not_mid33;
        
        private static global::Caffeine.Jni.JMethod probablePrime_mid34;
        
        private static global::Caffeine.Jni.JMethod setBit_mid35;
        
        private static global::Caffeine.Jni.JMethod shiftLeft_mid36;
        
        private static global::Caffeine.Jni.JMethod shiftRight_mid37;
        
        private static global::Caffeine.Jni.JMethod equals_mid38;
        
        /// <summary>
        /// No-argument toString handle, distinct from toString_mid2, which takes a radix.
        /// </summary>
        private static global::Caffeine.Jni.JMethod toString_mid39;
        
        private static global::Caffeine.Jni.JMethod hashCode_mid40;
        
        private static global::Caffeine.Jni.JMethod intValue_mid41;
        
        private static global::Caffeine.Jni.JMethod longValue_mid42;
        
        private static global::Caffeine.Jni.JMethod floatValue_mid43;
        
        /// <summary>
        /// Each wrapper relies on its field, its lookup in the static constructor and its method
        /// agreeing on the name and descriptor.
        /// </summary>
        private static global::Caffeine.Jni.JMethod doubleValue_mid44;
    }
}
