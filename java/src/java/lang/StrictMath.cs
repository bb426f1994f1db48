/*
 * Exposes Java's StrictMath static methods to C# by resolving the Java class once in the static
 * constructor, along with one static method handle per overload. Each wrapper then forwards its
 * call through the matching handle. Every wrapper passes null as the target because the Java
 * methods are static, and it returns the primitive result as it comes back. The handles are shared
 * read-only state, so they must all be set before any wrapper runs; C# ensures this by running the
 * static constructor before the first member access. E and PI are assigned from literals here
 * rather than read from the Java class.
 */
using System;
using Caffeine.Jni;
using Object = java.lang.Object;

namespace java.lang {
public sealed class StrictMath: Object {
    private static readonly JClass clazz;
    /// <summary>
    /// Assigned from double literals in the static constructor, not fetched from Java's fields.
    /// </summary>
    public static readonly double E;
    public static readonly double PI;
    /// <summary>
    /// There is one handle per Java overload. The numeric suffix only counts the fields and does
    /// not group them by type, so match a field to its overload by the descriptor it is resolved
    /// with below.
    /// </summary>
    private static readonly JMethod abs_mid0;
    private static readonly JMethod abs_mid1;
    private static readonly JMethod abs_mid2;
    private static readonly JMethod abs_mid3;
    private static readonly JMethod sin_mid4;
    private static readonly JMethod cos_mid5;
    private static readonly JMethod tan_mid6;
    private static readonly JMethod atan2_mid7;
    private static readonly JMethod sqrt_mid8;
    private static readonly JMethod log_mid9;
    private static readonly JMethod log10_mid10;
    private static readonly JMethod pow_mid11;
    private static readonly JMethod exp_mid12;
    private static readonly JMethod min_mid13;
    private static readonly JMethod min_mid14;
    private static readonly JMethod min_mid15;
    private static readonly JMethod min_mid16;
    private static readonly JMethod max_mid17;
    private static readonly JMethod max_mid18;
    private static readonly JMethod max_mid19;
    private static readonly JMethod max_mid20;
    private static readonly JMethod scalb_mid21;
    private static readonly JMethod scalb_mid22;
    private static readonly JMethod getExponent_mid23;
    private static readonly JMethod getExponent_mid24;
    private static readonly JMethod signum_mid25;
    private static readonly JMethod signum_mid26;
    private static readonly JMethod IEEEremainder_mid27;
    private static readonly JMethod acos_mid28;
    private static readonly JMethod asin_mid29;
    private static readonly JMethod atan_mid30;
    private static readonly JMethod cbrt_mid31;
    private static readonly JMethod ceil_mid32;
    private static readonly JMethod copySign_mid33;
    private static readonly JMethod copySign_mid34;
    private static readonly JMethod cosh_mid35;
    private static readonly JMethod expm1_mid36;
    private static readonly JMethod floor_mid37;
    private static readonly JMethod hypot_mid38;
    private static readonly JMethod log1p_mid39;
    private static readonly JMethod nextAfter_mid40;
    private static readonly JMethod nextAfter_mid41;
    private static readonly JMethod nextUp_mid42;
    private static readonly JMethod nextUp_mid43;
    private static readonly JMethod random_mid44;
    private static readonly JMethod rint_mid45;
    private static readonly JMethod round_mid46;
    private static readonly JMethod round_mid47;
    private static readonly JMethod sinh_mid48;
    private static readonly JMethod tanh_mid49;
    private static readonly JMethod toDegrees_mid50;
    private static readonly JMethod toRadians_mid51;
    private static readonly JMethod ulp_mid52;
    private static readonly JMethod ulp_mid53;

    static StrictMath()
    {
        E = 2.718281828459045d;
        PI = 3.141592653589793d;
        // Every GetStaticMethod call below uses this handle, so it has to be resolved first. If
        // any lookup here throws, the static constructor fails and later use of the type raises
        // TypeInitializationException.
        clazz = JClass.ForName("java/lang/StrictMath");
        abs_mid0 = clazz.GetStaticMethod("abs", "(D)D");
        abs_mid1 = clazz.GetStaticMethod("abs", "(F)F");
        abs_mid2 = clazz.GetStaticMethod("abs", "(J)J");
        abs_mid3 = clazz.GetStaticMethod("abs", "(I)I");
        sin_mid4 = clazz.GetStaticMethod("sin", "(D)D");
        cos_mid5 = clazz.GetStaticMethod("cos", "(D)D");
        tan_mid6 = clazz.GetStaticMethod("tan", "(D)D");
        atan2_mid7 = clazz.GetStaticMethod("atan2", "(DD)D");
        sqrt_mid8 = clazz.GetStaticMethod("sqrt", "(D)D");
        log_mid9 = clazz.GetStaticMethod("log", "(D)D");
        log10_mid10 = clazz.GetStaticMethod("log10", "(D)D");
        pow_mid11 = clazz.GetStaticMethod("pow", "(DD)D");
        exp_mid12 = clazz.GetStaticMethod("exp", "(D)D");
        min_mid13 = clazz.GetStaticMethod("min", "(DD)D");
        min_mid14 = clazz.GetStaticMethod("min", "(FF)F");
        min_mid15 = clazz.GetStaticMethod("min", "(JJ)J");
        min_mid16 = clazz.GetStaticMethod("min", "(II)I");
        // The max overloads are resolved in a different order from min (long, double, float, then
        // int), so max_mid17 is the long version.
        max_mid17 = clazz.GetStaticMethod("max", "(JJ)J");
        max_mid18 = clazz.GetStaticMethod("max", "(DD)D");
        max_mid19 = clazz.GetStaticMethod("max", "(FF)F");
        max_mid20 = clazz.GetStaticMethod("max", "(II)I");
        // (DI)D means scalb takes a double and an int exponent and returns a double. The float
        // form below uses (FI)F.
        scalb_mid21 = clazz.GetStaticMethod("scalb", "(DI)D");
        scalb_mid22 = clazz.GetStaticMethod("scalb", "(FI)F");
        getExponent_mid23 = clazz.GetStaticMethod("getExponent", "(D)I");
        getExponent_mid24 = clazz.GetStaticMethod("getExponent", "(F)I");
        signum_mid25 = clazz.GetStaticMethod("signum", "(D)D");
        signum_mid26 = clazz.GetStaticMethod("signum", "(F)F");
        IEEEremainder_mid27 = clazz.GetStaticMethod("IEEEremainder", "(DD)D");
        acos_mid28 = clazz.GetStaticMethod("acos", "(D)D");
        asin_mid29 = clazz.GetStaticMethod("asin", "(D)D");
        atan_mid30 = clazz.GetStaticMethod("atan", "(D)D");
        cbrt_mid31 = clazz.GetStaticMethod("cbrt", "(D)D");
        ceil_mid32 = clazz.GetStaticMethod("ceil", "(D)D");
        copySign_mid33 = clazz.GetStaticMethod("copySign", "(DD)D");
        copySign_mid34 = clazz.GetStaticMethod("copySign", "(FF)F");
        cosh_mid35 = clazz.GetStaticMethod("cosh", "(D)D");
        expm1_mid36 = clazz.GetStaticMethod("expm1", "(D)D");
        floor_mid37 = clazz.GetStaticMethod("floor", "(D)D");
        hypot_mid38 = clazz.GetStaticMethod("hypot", "(DD)D");
        log1p_mid39 = clazz.GetStaticMethod("log1p", "(D)D");
        // (FD)F means the float nextAfter takes its direction as a double, which matches the C#
        // signature (float, double).
        nextAfter_mid40 = clazz.GetStaticMethod("nextAfter", "(FD)F");
        nextAfter_mid41 = clazz.GetStaticMethod("nextAfter", "(DD)D");
        nextUp_mid42 = clazz.GetStaticMethod("nextUp", "(D)D");
        nextUp_mid43 = clazz.GetStaticMethod("nextUp", "(F)F");
        // ()D means random takes no arguments, so its wrapper passes only the null target.
        random_mid44 = clazz.GetStaticMethod("random", "()D");
        rint_mid45 = clazz.GetStaticMethod("rint", "(D)D");
        // The round overloads differ in return type: float gives int with (F)I, and double gives
        // long with (D)J. Each wrapper must use the Call method that matches its descriptor's
        // return type.
        round_mid46 = clazz.GetStaticMethod("round", "(F)I");
        round_mid47 = clazz.GetStaticMethod("round", "(D)J");
        sinh_mid48 = clazz.GetStaticMethod("sinh", "(D)D");
        tanh_mid49 = clazz.GetStaticMethod("tanh", "(D)D");
        toDegrees_mid50 = clazz.GetStaticMethod("toDegrees", "(D)D");
        toRadians_mid51 = clazz.GetStaticMethod("toRadians", "(D)D");
        ulp_mid52 = clazz.GetStaticMethod("ulp", "(D)D");
        ulp_mid53 = clazz.GetStaticMethod("ulp", "(F)F");
    }

    protected StrictMath(JConstructor ctr, params object[] args): base(ctr, args)
    {
    }

    public StrictMath(JObject other): base(other)
    {
    }

    /// <summary>
    /// Gets the mapped java `Class` for this class
    /// </summary>
    public new static JClass JClass
    {
        // This returns the handle resolved in the static constructor and hides the base class's
        // JClass.
        get {
            return clazz;
        }
    }

    /// <summary>
    /// Null is the target because the Java method is static. This overload uses the (D)D handle
    /// with CallDouble, and every wrapper below pairs its handle with the Call method for that
    /// handle's return type.
    /// </summary>
    public static double abs(double arg0)
    {
        var __retVal = abs_mid0.CallDouble(null, arg0);
        return __retVal;
    }

    public static float abs(float arg0)
    {
        var __retVal = abs_mid1.CallFloat(null, arg0);
        return __retVal;
    }

    public static long abs(long arg0)
    {
        var __retVal = abs_mid2.CallLong(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// The int overload reaches Java's int abs. For example, abs(int.MinValue) returns
    /// int.MinValue, because negating it wraps around in Java int arithmetic.
    /// </summary>
    public static int abs(int arg0)
    {
        var __retVal = abs_mid3.CallInt(null, arg0);
        return __retVal;
    }

    public static double sin(double arg0)
    {
        var __retVal = sin_mid4.CallDouble(null, arg0);
        return __retVal;
    }

    public static double cos(double arg0)
    {
        var __retVal = cos_mid5.CallDouble(null, arg0);
        return __retVal;
    }

    public static double tan(double arg0)
    {
        var __retVal = tan_mid6.CallDouble(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// Arguments go in order, arg0 then arg1, which matches Java's atan2(y, x), so arg0 is the y
    /// coordinate.
    /// </summary>
    public static double atan2(double arg0, double arg1)
    {
        var __retVal = atan2_mid7.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static double sqrt(double arg0)
    {
        var __retVal = sqrt_mid8.CallDouble(null, arg0);
        return __retVal;
    }

    public static double log(double arg0)
    {
        var __retVal = log_mid9.CallDouble(null, arg0);
        return __retVal;
    }

    public static double log10(double arg0)
    {
        var __retVal = log10_mid10.CallDouble(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// The base goes first and the exponent second; for example, pow(2, 10) returns 1024.
    /// </summary>
    public static double pow(double arg0, double arg1)
    {
        var __retVal = pow_mid11.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static double exp(double arg0)
    {
        var __retVal = exp_mid12.CallDouble(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// Each min and max overload calls the handle whose descriptor matches its C# parameter types;
    /// for example, min(int, int) uses min_mid16, resolved with (II)I.
    /// </summary>
    public static double min(double arg0, double arg1)
    {
        var __retVal = min_mid13.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static float min(float arg0, float arg1)
    {
        var __retVal = min_mid14.CallFloat(null, arg0, arg1);
        return __retVal;
    }

    public static long min(long arg0, long arg1)
    {
        var __retVal = min_mid15.CallLong(null, arg0, arg1);
        return __retVal;
    }

    public static int min(int arg0, int arg1)
    {
        var __retVal = min_mid16.CallInt(null, arg0, arg1);
        return __retVal;
    }

    /// <summary>
    /// This is max_mid17 because the long form was the first max overload resolved.
    /// </summary>
    public static long max(long arg0, long arg1)
    {
        var __retVal = max_mid17.CallLong(null, arg0, arg1);
        return __retVal;
    }

    public static double max(double arg0, double arg1)
    {
        var __retVal = max_mid18.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static float max(float arg0, float arg1)
    {
        var __retVal = max_mid19.CallFloat(null, arg0, arg1);
        return __retVal;
    }

    public static int max(int arg0, int arg1)
    {
        var __retVal = max_mid20.CallInt(null, arg0, arg1);
        return __retVal;
    }

    /// <summary>
    /// The int exponent is passed second; for example, scalb(3.0, 2) returns 12.0, which is 3 times
    /// 2 squared.
    /// </summary>
    public static double scalb(double arg0, int arg1)
    {
        var __retVal = scalb_mid21.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static float scalb(float arg0, int arg1)
    {
        var __retVal = scalb_mid22.CallFloat(null, arg0, arg1);
        return __retVal;
    }

    public static int getExponent(double arg0)
    {
        var __retVal = getExponent_mid23.CallInt(null, arg0);
        return __retVal;
    }

    public static int getExponent(float arg0)
    {
        var __retVal = getExponent_mid24.CallInt(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// The result is -1.0, 0.0 or 1.0 by sign, so signum(-7.5) returns -1.0.
    /// </summary>
    public static double signum(double arg0)
    {
        var __retVal = signum_mid25.CallDouble(null, arg0);
        return __retVal;
    }

    public static float signum(float arg0)
    {
        var __retVal = signum_mid26.CallFloat(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// The quotient is rounded to the nearest integer, not truncated. IEEEremainder(11, 3) returns
    /// -1 because 11/3 rounds to 4, while IEEEremainder(10, 3) returns 1.
    /// </summary>
    public static double IEEEremainder(double arg0, double arg1)
    {
        var __retVal = IEEEremainder_mid27.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static double acos(double arg0)
    {
        var __retVal = acos_mid28.CallDouble(null, arg0);
        return __retVal;
    }

    public static double asin(double arg0)
    {
        var __retVal = asin_mid29.CallDouble(null, arg0);
        return __retVal;
    }

    public static double atan(double arg0)
    {
        var __retVal = atan_mid30.CallDouble(null, arg0);
        return __retVal;
    }

    public static double cbrt(double arg0)
    {
        var __retVal = cbrt_mid31.CallDouble(null, arg0);
        return __retVal;
    }

    public static double ceil(double arg0)
    {
        var __retVal = ceil_mid32.CallDouble(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// The result keeps arg0's magnitude with arg1's sign; for example, copySign(2.0, -0.0) returns
    /// -2.0.
    /// </summary>
    public static double copySign(double arg0, double arg1)
    {
        var __retVal = copySign_mid33.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static float copySign(float arg0, float arg1)
    {
        var __retVal = copySign_mid34.CallFloat(null, arg0, arg1);
        return __retVal;
    }

    public static double cosh(double arg0)
    {
        var __retVal = cosh_mid35.CallDouble(null, arg0);
        return __retVal;
    }

    public static double expm1(double arg0)
    {
        var __retVal = expm1_mid36.CallDouble(null, arg0);
        return __retVal;
    }

    public static double floor(double arg0)
    {
        var __retVal = floor_mid37.CallDouble(null, arg0);
        return __retVal;
    }

    public static double hypot(double arg0, double arg1)
    {
        var __retVal = hypot_mid38.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static double log1p(double arg0)
    {
        var __retVal = log1p_mid39.CallDouble(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// The float start and the double direction are passed as given, and a float comes back through
    /// CallFloat, matching (FD)F.
    /// </summary>
    public static float nextAfter(float arg0, double arg1)
    {
        var __retVal = nextAfter_mid40.CallFloat(null, arg0, arg1);
        return __retVal;
    }

    public static double nextAfter(double arg0, double arg1)
    {
        var __retVal = nextAfter_mid41.CallDouble(null, arg0, arg1);
        return __retVal;
    }

    public static double nextUp(double arg0)
    {
        var __retVal = nextUp_mid42.CallDouble(null, arg0);
        return __retVal;
    }

    public static float nextUp(float arg0)
    {
        var __retVal = nextUp_mid43.CallFloat(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// Only the null target is passed. Each call goes into Java to fetch a new value in [0, 1).
    /// </summary>
    public static double random()
    {
        var __retVal = random_mid44.CallDouble(null);
        return __retVal;
    }

    public static double rint(double arg0)
    {
        var __retVal = rint_mid45.CallDouble(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// Java rounds half up, so round(2.5f) gives 3 and round(-2.5f) gives -2. The result comes back
    /// as an int through CallInt.
    /// </summary>
    public static int round(float arg0)
    {
        var __retVal = round_mid46.CallInt(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// The double form returns a long through CallLong, so results beyond the int range are not cut
    /// down to int.
    /// </summary>
    public static long round(double arg0)
    {
        var __retVal = round_mid47.CallLong(null, arg0);
        return __retVal;
    }

    public static double sinh(double arg0)
    {
        var __retVal = sinh_mid48.CallDouble(null, arg0);
        return __retVal;
    }

    public static double tanh(double arg0)
    {
        var __retVal = tanh_mid49.CallDouble(null, arg0);
        return __retVal;
    }

    public static double toDegrees(double arg0)
    {
        var __retVal = toDegrees_mid50.CallDouble(null, arg0);
        return __retVal;
    }

    public static double toRadians(double arg0)
    {
        var __retVal = toRadians_mid51.CallDouble(null, arg0);
        return __retVal;
    }

    public static double ulp(double arg0)
    {
        var __retVal = ulp_mid52.CallDouble(null, arg0);
        return __retVal;
    }

    /// <summary>
    /// The float overload uses the (F)F handle, so the spacing it returns is measured at float
    /// precision rather than double.
    /// </summary>
    public static float ulp(float arg0)
    {
        var __retVal = ulp_mid53.CallFloat(null, arg0);
        return __retVal;
    }
}
}
