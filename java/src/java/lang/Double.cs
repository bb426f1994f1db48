/*
 * Bridges Java's boxed 64-bit floating-point type to C#. Its numeric constants are filled from
 * .NET values in the static constructor, with no JVM call. Every method is forwarded over JNI:
 * static members pass null as the receiver to IDs from GetStaticMethod, and instance members pass
 * this to IDs from GetMethod. The same static constructor resolves the method IDs once for all
 * instances, and object results are rewrapped in fresh String or Double proxies.
 */
using System;
using Caffeine.Jni;
using Object = java.lang.Object;

namespace java.lang {

        public sealed class Double : Number, Comparable
        {
                private static readonly JClass clazz;
                /// <summary>
                /// These are readonly statics set in the static constructor rather than consts, so
                /// they are not folded into calling assemblies at compile time.
                /// </summary>
                public static readonly double POSITIVE_INFINITY;
                public static readonly double NEGATIVE_INFINITY;
                public static readonly double NaN;
                public static readonly double MAX_VALUE;
                public static readonly double MIN_NORMAL;
                public static readonly double MIN_VALUE;
                public static readonly int MAX_EXPONENT;
                public static readonly int MIN_EXPONENT;
                public static readonly int SIZE;
                private static readonly JConstructor ctor0;
                private static readonly JConstructor ctor1;
                private static readonly JMethod toString_mid0;
                private static readonly JMethod doubleToRawLongBits_mid1;
                private static readonly JMethod doubleToLongBits_mid2;
                private static readonly JMethod longBitsToDouble_mid3;
                private static readonly JMethod compareTo_mid4;
                private static readonly JMethod compareTo_mid5;
                private static readonly JMethod valueOf_mid6;
                private static readonly JMethod valueOf_mid7;
                private static readonly JMethod toHexString_mid8;
                private static readonly JMethod compare_mid9;
                private static readonly JMethod isNaN_mid10;
                private static readonly JMethod isNaN_mid11;
                private static readonly JMethod isInfinite_mid12;
                private static readonly JMethod isInfinite_mid13;
                private static readonly JMethod parseDouble_mid14;
                private static readonly JMethod equals_mid15;
                private static readonly JMethod toString_mid16;
                private static readonly JMethod hashCode_mid17;
                private static readonly JMethod byteValue_mid18;
                private static readonly JMethod shortValue_mid19;
                private static readonly JMethod intValue_mid20;
                private static readonly JMethod longValue_mid21;
                private static readonly JMethod floatValue_mid22;
                private static readonly JMethod doubleValue_mid23;

                static Double()
                {
                        Double.POSITIVE_INFINITY = double.PositiveInfinity;
                        Double.NEGATIVE_INFINITY = double.NegativeInfinity;
                        Double.NaN = double.NaN;
                        Double.MAX_VALUE = double.MaxValue;
                        // Smallest positive normal value, 2^-1022; anything below it, down to
                        // MIN_VALUE, is subnormal.
                        Double.MIN_NORMAL = 2.2250738585072014e-308;
                        // In .NET, double.Epsilon is the smallest positive subnormal, about
                        // 4.9e-324. That is what Java calls MIN_VALUE; it is not the gap between
                        // 1.0 and the next double.
                        Double.MIN_VALUE = double.Epsilon;
                        // These are the IEEE 754 binary64 exponent limits for normal values, and
                        // SIZE is the bit width.
                        Double.MAX_EXPONENT = 1023;
                        Double.MIN_EXPONENT = -1022;
                        Double.SIZE = 64;
                        // Class and method lookups start only after the constants are set; if any
                        // lookup throws, the whole type fails to initialize, constants included.
                        clazz = JClass.ForName("java/lang/Double");
                        ctor0 = clazz.GetConstructor("(D)V");
                        ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
                        // Java has both a static toString(double) and an instance toString(), so
                        // they need separate IDs with distinct signatures; the same holds for
                        // isNaN and isInfinite.
                        toString_mid0 = clazz.GetStaticMethod("toString", "(D)Ljava/lang/String;");
                        doubleToRawLongBits_mid1 = clazz.GetStaticMethod("doubleToRawLongBits", "(D)J");
                        doubleToLongBits_mid2 = clazz.GetStaticMethod("doubleToLongBits", "(D)J");
                        longBitsToDouble_mid3 = clazz.GetStaticMethod("longBitsToDouble", "(J)D");
                        // There are two compareTo IDs: one for the typed Java overload and one for
                        // the Object overload that Java's Comparable requires.
                        compareTo_mid4 = clazz.GetMethod("compareTo", "(Ljava/lang/Double;)I");
                        compareTo_mid5 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
                        valueOf_mid6 = clazz.GetStaticMethod("valueOf", "(D)Ljava/lang/Double;");
                        valueOf_mid7 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/Double;");
                        toHexString_mid8 = clazz.GetStaticMethod("toHexString", "(D)Ljava/lang/String;");
                        compare_mid9 = clazz.GetStaticMethod("compare", "(DD)I");
                        isNaN_mid10 = clazz.GetStaticMethod("isNaN", "(D)Z");
                        isNaN_mid11 = clazz.GetMethod("isNaN", "()Z");
                        isInfinite_mid12 = clazz.GetStaticMethod("isInfinite", "(D)Z");
                        isInfinite_mid13 = clazz.GetMethod("isInfinite", "()Z");
                        parseDouble_mid14 = clazz.GetStaticMethod("parseDouble", "(Ljava/lang/String;)D");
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

                public Double(double arg0) : base(ctor0, arg0) { }
                public Double(String arg0) : base(ctor1, arg0) { }

                protected Double(JConstructor ctr, params object[] args) : base(ctr, args) { }
                public Double(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }

                public static String toString(double arg0)
                {
                        // Static JNI call, where null stands in for the absent receiver.
                        return new String(toString_mid0.CallObject(null, arg0));
                }
                public static long doubleToRawLongBits(double arg0)
                {
                        // Keeps NaN payload bits as they are; for example, 1.0 gives
                        // 0x3FF0000000000000.
                        return doubleToRawLongBits_mid1.CallLong(null, arg0);
                }
                public static long doubleToLongBits(double arg0)
                {
                        // Unlike the raw form, this maps every NaN to the single value
                        // 0x7ff8000000000000, so equal NaNs give equal bits.
                        return doubleToLongBits_mid2.CallLong(null, arg0);
                }
                public static double longBitsToDouble(long arg0)
                {
                        // Inverse of the bit conversions: 0x3FF0000000000000 returns 1.0.
                        return longBitsToDouble_mid3.CallDouble(null, arg0);
                }
                public int compareTo(Double arg0)
                {
                        // C# overload resolution picks this overload when the argument is
                        // statically a Double.
                        return compareTo_mid4.CallInt(this, arg0);
                }
                public int compareTo(Object arg0)
                {
                        return compareTo_mid5.CallInt(this, arg0);
                }
                public static Double valueOf(double arg0)
                {
                        // Each call makes a new C# wrapper even if Java hands back a cached
                        // object, so compare results with equals, not reference identity.
                        return new Double(valueOf_mid6.CallObject(null, arg0));
                }
                public static Double valueOf(String arg0)
                {
                        return new Double(valueOf_mid7.CallObject(null, arg0));
                }
                public static String toHexString(double arg0)
                {
                        return new String(toHexString_mid8.CallObject(null, arg0));
                }
                /// <summary>
                /// This is Java's total order: -0.0 sorts below 0.0 and NaN above every other
                /// value, so compare(0.0, -0.0) is 1 even though 0.0 == -0.0 in C#.
                /// </summary>
                public static int compare(double arg0, double arg1)
                {
                        return compare_mid9.CallInt(null, arg0, arg1);
                }
                public static bool isNaN(double arg0)
                {
                        return isNaN_mid10.CallBoolean(null, arg0);
                }
                public bool isNaN()
                {
                        return isNaN_mid11.CallBoolean(this);
                }
                public static bool isInfinite(double arg0)
                {
                        return isInfinite_mid12.CallBoolean(null, arg0);
                }
                public bool isInfinite()
                {
                        return isInfinite_mid13.CallBoolean(this);
                }
                public static double parseDouble(String arg0)
                {
                        // Parsing happens in Java, so Java's number syntax applies, including
                        // forms such as "0x1p3" (8.0) and a trailing "d".
                        return parseDouble_mid14.CallDouble(null, arg0);
                }
                public override bool equals(Object arg0)
                {
                        // Java equality compares bit patterns, so NaN equals NaN and 0.0 does not
                        // equal -0.0.
                        return equals_mid15.CallBoolean(this, arg0);
                }
                public override String toString()
                {
                        return new String(toString_mid16.CallObject(this));
                }
                public override int hashCode()
                {
                        // Java computes this as bits ^ (bits >>> 32) on doubleToLongBits; for 1.0
                        // that is 0x3FF00000, or 1072693248.
                        return hashCode_mid17.CallInt(this);
                }
                public override sbyte byteValue()
                {
                        // Java narrows through int and then to its signed byte, hence the sbyte:
                        // 300.7 becomes 300 and then 44.
                        return byteValue_mid18.CallByte(this);
                }
                public override short shortValue()
                {
                        return shortValue_mid19.CallShort(this);
                }
                public override int intValue()
                {
                        // Truncates toward zero, so -2.9 gives -2. NaN gives 0, and out-of-range
                        // values clamp to int.MinValue or int.MaxValue.
                        return intValue_mid20.CallInt(this);
                }
                public override long longValue()
                {
                        return longValue_mid21.CallLong(this);
                }
                public override float floatValue()
                {
                        // Rounds to the nearest float, so values beyond float range become
                        // infinity.
                        return floatValue_mid22.CallFloat(this);
                }
                public override double doubleValue()
                {
                        return doubleValue_mid23.CallDouble(this);
                }
        }
}
