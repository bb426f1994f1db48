/*
 * Exposes the static methods of the JVM class java.lang.Math to C# by resolving each overload once
 * into a static JMethod field and sending every wrapper through it. Each wrapper boxes its
 * arguments into an object array and calls the typed Call method that matches the return letter of
 * its JNI descriptor. C# overload resolution on argument type therefore picks the Java overload.
 * The class handle must resolve before any method lookup, and static initialization runs all
 * lookups together. E and PI are plain C# values that never reach the JVM.
 */
using System;
using Caffeine.Jni;
using java.lang;

namespace java.lang { 
	public sealed class Math : global::java.lang.Object
	{
		/// <summary>
		/// Must stay first: C# runs static field initializers in textual order, and every JMethod
		/// initializer below reads clazz, so a lookup moved above this line would see null.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName("java/lang/Math");
		/// <summary>
		/// These are fixed C# values, not fetched from the JVM, so reading them costs no JNI call.
		/// Being static readonly rather than const, other assemblies read them at run time instead
		/// of copying the value in.
		/// </summary>
		public static readonly double E = 2.718281828459045;
		public static readonly double PI = 3.141592653589793;
		
		private static readonly global::Caffeine.Jni.JMethod abs_mid0 = clazz.GetStaticMethod("abs", "(D)D");
		/// <summary>
		/// If any lookup here throws during static initialization, C# reports it as a
		/// TypeInitializationException, and every later use of Math throws that again.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod abs_mid1 = clazz.GetStaticMethod("abs", "(F)F");
		private static readonly global::Caffeine.Jni.JMethod abs_mid2 = clazz.GetStaticMethod("abs", "(J)J");
		private static readonly global::Caffeine.Jni.JMethod abs_mid3 = clazz.GetStaticMethod("abs", "(I)I");
		private static readonly global::Caffeine.Jni.JMethod sin_mid4 = clazz.GetStaticMethod("sin", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod cos_mid5 = clazz.GetStaticMethod("cos", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod tan_mid6 = clazz.GetStaticMethod("tan", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod atan2_mid7 = clazz.GetStaticMethod("atan2", "(DD)D");
		private static readonly global::Caffeine.Jni.JMethod sqrt_mid8 = clazz.GetStaticMethod("sqrt", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod log_mid9 = clazz.GetStaticMethod("log", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod log10_mid10 = clazz.GetStaticMethod("log10", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod pow_mid11 = clazz.GetStaticMethod("pow", "(DD)D");
		private static readonly global::Caffeine.Jni.JMethod exp_mid12 = clazz.GetStaticMethod("exp", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod min_mid13 = clazz.GetStaticMethod("min", "(DD)D");
		private static readonly global::Caffeine.Jni.JMethod min_mid14 = clazz.GetStaticMethod("min", "(FF)F");
		private static readonly global::Caffeine.Jni.JMethod min_mid15 = clazz.GetStaticMethod("min", "(JJ)J");
		private static readonly global::Caffeine.Jni.JMethod min_mid16 = clazz.GetStaticMethod("min", "(II)I");
		/// <summary>
		/// max is declared in a different type order from min: here suffix 17 is the long form and
		/// 19 the double form, while for min 13 is the double form.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod max_mid17 = clazz.GetStaticMethod("max", "(JJ)J");
		private static readonly global::Caffeine.Jni.JMethod max_mid18 = clazz.GetStaticMethod("max", "(II)I");
		private static readonly global::Caffeine.Jni.JMethod max_mid19 = clazz.GetStaticMethod("max", "(DD)D");
		private static readonly global::Caffeine.Jni.JMethod max_mid20 = clazz.GetStaticMethod("max", "(FF)F");
		/// <summary>
		/// Both scalb forms take an int as the second parameter, so the descriptor mixes types, as
		/// in "(DI)D".
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod scalb_mid21 = clazz.GetStaticMethod("scalb", "(DI)D");
		private static readonly global::Caffeine.Jni.JMethod scalb_mid22 = clazz.GetStaticMethod("scalb", "(FI)F");
		/// <summary>
		/// Both getExponent forms return an int whatever the input width, so their wrappers use
		/// CallInt.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod getExponent_mid23 = clazz.GetStaticMethod("getExponent", "(D)I");
		private static readonly global::Caffeine.Jni.JMethod getExponent_mid24 = clazz.GetStaticMethod("getExponent", "(F)I");
		private static readonly global::Caffeine.Jni.JMethod signum_mid25 = clazz.GetStaticMethod("signum", "(F)F");
		private static readonly global::Caffeine.Jni.JMethod signum_mid26 = clazz.GetStaticMethod("signum", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod IEEEremainder_mid27 = clazz.GetStaticMethod("IEEEremainder", "(DD)D");
		private static readonly global::Caffeine.Jni.JMethod acos_mid28 = clazz.GetStaticMethod("acos", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod asin_mid29 = clazz.GetStaticMethod("asin", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod atan_mid30 = clazz.GetStaticMethod("atan", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod cbrt_mid31 = clazz.GetStaticMethod("cbrt", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod ceil_mid32 = clazz.GetStaticMethod("ceil", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod copySign_mid33 = clazz.GetStaticMethod("copySign", "(FF)F");
		private static readonly global::Caffeine.Jni.JMethod copySign_mid34 = clazz.GetStaticMethod("copySign", "(DD)D");
		private static readonly global::Caffeine.Jni.JMethod cosh_mid35 = clazz.GetStaticMethod("cosh", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod expm1_mid36 = clazz.GetStaticMethod("expm1", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod floor_mid37 = clazz.GetStaticMethod("floor", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod hypot_mid38 = clazz.GetStaticMethod("hypot", "(DD)D");
		private static readonly global::Caffeine.Jni.JMethod log1p_mid39 = clazz.GetStaticMethod("log1p", "(D)D");
		/// <summary>
		/// The float form of nextAfter takes its direction as a double, "(FD)F", which matches the
		/// C# signature (float, double) below.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod nextAfter_mid40 = clazz.GetStaticMethod("nextAfter", "(FD)F");
		private static readonly global::Caffeine.Jni.JMethod nextAfter_mid41 = clazz.GetStaticMethod("nextAfter", "(DD)D");
		private static readonly global::Caffeine.Jni.JMethod nextUp_mid42 = clazz.GetStaticMethod("nextUp", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod nextUp_mid43 = clazz.GetStaticMethod("nextUp", "(F)F");
		private static readonly global::Caffeine.Jni.JMethod random_mid44 = clazz.GetStaticMethod("random", "()D");
		private static readonly global::Caffeine.Jni.JMethod rint_mid45 = clazz.GetStaticMethod("rint", "(D)D");
		/// <summary>
		/// round changes width with the input: float rounds to int "(F)I" and double rounds to long
		/// "(D)J".
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod round_mid46 = clazz.GetStaticMethod("round", "(F)I");
		private static readonly global::Caffeine.Jni.JMethod round_mid47 = clazz.GetStaticMethod("round", "(D)J");
		private static readonly global::Caffeine.Jni.JMethod sinh_mid48 = clazz.GetStaticMethod("sinh", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod tanh_mid49 = clazz.GetStaticMethod("tanh", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod toDegrees_mid50 = clazz.GetStaticMethod("toDegrees", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod toRadians_mid51 = clazz.GetStaticMethod("toRadians", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod ulp_mid52 = clazz.GetStaticMethod("ulp", "(D)D");
		private static readonly global::Caffeine.Jni.JMethod ulp_mid53 = clazz.GetStaticMethod("ulp", "(F)F");
		
		/// <summary>
		/// Forwards a constructor handle and its arguments to the base class. No java.lang.Math
		/// constructor is looked up in this class.
		/// </summary>
		protected Math(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		/// <summary>
		/// Hands an existing JObject to the base class; the static wrappers below never need an
		/// instance.
		/// </summary>
		public Math(global::Caffeine.Jni.JObject other) : base(other) {}
		
		public static global::Caffeine.Jni.JClass JClass
		{
			get 
			{
				return clazz;
			}
		}
		
		/// <summary>
		/// Every wrapper has this shape. null is passed as the receiver because the method came
		/// from GetStaticMethod, the argument is boxed into an object array, and CallDouble is used
		/// because the descriptor ends in D. For example, abs(-2.5) calls abs_mid0 with {-2.5} and
		/// returns the double the JVM gives back.
		/// </summary>
		public static double abs(double arg0) {
			return abs_mid0.CallDouble(null, new object[]{arg0});
		}
		
		/// <summary>
		/// C# picks this overload for float arguments such as abs(-1.5f). The boxed float lines up
		/// with the F in "(F)F", so the parameter type and the descriptor must change together.
		/// </summary>
		public static float abs(float arg0) {
			return abs_mid1.CallFloat(null, new object[]{arg0});
		}
		
		public static long abs(long arg0) {
			return abs_mid2.CallLong(null, new object[]{arg0});
		}
		
		/// <summary>
		/// An int literal such as abs(-3) binds here rather than to the long form, reaches "(I)I"
		/// and returns through CallInt.
		/// </summary>
		public static int abs(int arg0) {
			return abs_mid3.CallInt(null, new object[]{arg0});
		}
		
		public static double sin(double arg0) {
			return sin_mid4.CallDouble(null, new object[]{arg0});
		}
		
		public static double cos(double arg0) {
			return cos_mid5.CallDouble(null, new object[]{arg0});
		}
		
		public static double tan(double arg0) {
			return tan_mid6.CallDouble(null, new object[]{arg0});
		}
		
		/// <summary>
		/// The arguments go into the array in the descriptor's parameter order, so arg0 and arg1
		/// keep Java's order for atan2.
		/// </summary>
		public static double atan2(double arg0, double arg1) {
			return atan2_mid7.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static double sqrt(double arg0) {
			return sqrt_mid8.CallDouble(null, new object[]{arg0});
		}
		
		public static double log(double arg0) {
			return log_mid9.CallDouble(null, new object[]{arg0});
		}
		
		public static double log10(double arg0) {
			return log10_mid10.CallDouble(null, new object[]{arg0});
		}
		
		/// <summary>
		/// arg0 is the base and arg1 the exponent, so pow(2.0, 10.0) returns 1024.0 from the JVM.
		/// </summary>
		public static double pow(double arg0, double arg1) {
			return pow_mid11.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static double exp(double arg0) {
			return exp_mid12.CallDouble(null, new object[]{arg0});
		}
		
		public static double min(double arg0, double arg1) {
			return min_mid13.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static float min(float arg0, float arg1) {
			return min_mid14.CallFloat(null, new object[]{arg0, arg1});
		}
		
		/// <summary>
		/// min(3L, 5) binds here because the int converts implicitly to long and long beats float
		/// or double. The pair reaches "(JJ)J" and 3 comes back through CallLong.
		/// </summary>
		public static long min(long arg0, long arg1) {
			return min_mid15.CallLong(null, new object[]{arg0, arg1});
		}
		
		public static int min(int arg0, int arg1) {
			return min_mid16.CallInt(null, new object[]{arg0, arg1});
		}
		
		public static long max(long arg0, long arg1) {
			return max_mid17.CallLong(null, new object[]{arg0, arg1});
		}
		
		public static int max(int arg0, int arg1) {
			return max_mid18.CallInt(null, new object[]{arg0, arg1});
		}
		
		public static double max(double arg0, double arg1) {
			return max_mid19.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static float max(float arg0, float arg1) {
			return max_mid20.CallFloat(null, new object[]{arg0, arg1});
		}
		
		/// <summary>
		/// scalb(1.0, 3) sends a double and an int, matching "(DI)D", and Java multiplies by two to
		/// the third power, returning 8.0.
		/// </summary>
		public static double scalb(double arg0, int arg1) {
			return scalb_mid21.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static float scalb(float arg0, int arg1) {
			return scalb_mid22.CallFloat(null, new object[]{arg0, arg1});
		}
		
		public static int getExponent(double arg0) {
			return getExponent_mid23.CallInt(null, new object[]{arg0});
		}
		
		public static int getExponent(float arg0) {
			return getExponent_mid24.CallInt(null, new object[]{arg0});
		}
		
		public static float signum(float arg0) {
			return signum_mid25.CallFloat(null, new object[]{arg0});
		}
		
		public static double signum(double arg0) {
			return signum_mid26.CallDouble(null, new object[]{arg0});
		}
		
		public static double IEEEremainder(double arg0, double arg1) {
			return IEEEremainder_mid27.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static double acos(double arg0) {
			return acos_mid28.CallDouble(null, new object[]{arg0});
		}
		
		public static double asin(double arg0) {
			return asin_mid29.CallDouble(null, new object[]{arg0});
		}
		
		public static double atan(double arg0) {
			return atan_mid30.CallDouble(null, new object[]{arg0});
		}
		
		public static double cbrt(double arg0) {
			return cbrt_mid31.CallDouble(null, new object[]{arg0});
		}
		
		public static double ceil(double arg0) {
			return ceil_mid32.CallDouble(null, new object[]{arg0});
		}
		
		public static float copySign(float arg0, float arg1) {
			return copySign_mid33.CallFloat(null, new object[]{arg0, arg1});
		}
		
		public static double copySign(double arg0, double arg1) {
			return copySign_mid34.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static double cosh(double arg0) {
			return cosh_mid35.CallDouble(null, new object[]{arg0});
		}
		
		public static double expm1(double arg0) {
			return expm1_mid36.CallDouble(null, new object[]{arg0});
		}
		
		public static double floor(double arg0) {
			return floor_mid37.CallDouble(null, new object[]{arg0});
		}
		
		public static double hypot(double arg0, double arg1) {
			return hypot_mid38.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static double log1p(double arg0) {
			return log1p_mid39.CallDouble(null, new object[]{arg0});
		}
		
		/// <summary>
		/// arg1 stays a double even in the float form, so a float passed here widens implicitly in
		/// C#.
		/// </summary>
		public static float nextAfter(float arg0, double arg1) {
			return nextAfter_mid40.CallFloat(null, new object[]{arg0, arg1});
		}
		
		public static double nextAfter(double arg0, double arg1) {
			return nextAfter_mid41.CallDouble(null, new object[]{arg0, arg1});
		}
		
		public static double nextUp(double arg0) {
			return nextUp_mid42.CallDouble(null, new object[]{arg0});
		}
		
		public static float nextUp(float arg0) {
			return nextUp_mid43.CallFloat(null, new object[]{arg0});
		}
		
		/// <summary>
		/// With no arguments, an empty object array is still passed rather than null.
		/// </summary>
		public static double random() {
			return random_mid44.CallDouble(null, new object[]{});
		}
		
		public static double rint(double arg0) {
			return rint_mid45.CallDouble(null, new object[]{arg0});
		}
		
		/// <summary>
		/// round(2.5f) binds here and returns the int 3 through CallInt. The double overload below
		/// returns a long, so the C# result type depends on the argument type.
		/// </summary>
		public static int round(float arg0) {
			return round_mid46.CallInt(null, new object[]{arg0});
		}
		
		public static long round(double arg0) {
			return round_mid47.CallLong(null, new object[]{arg0});
		}
		
		public static double sinh(double arg0) {
			return sinh_mid48.CallDouble(null, new object[]{arg0});
		}
		
		public static double tanh(double arg0) {
			return tanh_mid49.CallDouble(null, new object[]{arg0});
		}
		
		public static double toDegrees(double arg0) {
			return toDegrees_mid50.CallDouble(null, new object[]{arg0});
		}
		
		public static double toRadians(double arg0) {
			return toRadians_mid51.CallDouble(null, new object[]{arg0});
		}
		
		public static double ulp(double arg0) {
			return ulp_mid52.CallDouble(null, new object[]{arg0});
		}
		
		public static float ulp(float arg0) {
			return ulp_mid53.CallFloat(null, new object[]{arg0});
		}
	}
}
