/*
 * Exposes the static sort overloads of the Java class DualPivotQuicksort to C# callers. Each
 * overload forwards its arguments over JNI to the matching Java method, so the sort runs in the
 * Java virtual machine on the array passed in. Every method handle is resolved once, in the static
 * field initializers, before any call can run.
 */
namespace java.util {
 using System;
 using System.CodeDom.Compiler;
 using Caffeine.Jni;
 
 internal sealed class DualPivotQuicksort : java.lang.Object {
  /// <summary>
  /// Every method handle below is looked up on this class, so it must be set first. C# runs static
  /// field initializers in textual order, which guarantees that.
  /// </summary>
  private static readonly JClass clazz = JClass.ForName("java/util/DualPivotQuicksort");
  /// <summary>
  /// Each handle is chosen by its JNI descriptor, not by its field suffix. ([B)V means a byte array
  /// argument and a void return, and the II forms add two int arguments. The suffix numbers do not
  /// follow the element type, so pair an overload with its handle by descriptor.
  /// </summary>
  private static readonly JMethod sort_mid0 = clazz.GetStaticMethod("sort", "([B)V");
  private static readonly JMethod sort_mid1 = clazz.GetStaticMethod("sort", "([BII)V");
  private static readonly JMethod sort_mid2 = clazz.GetStaticMethod("sort", "([F)V");
  private static readonly JMethod sort_mid3 = clazz.GetStaticMethod("sort", "([CII)V");
  private static readonly JMethod sort_mid4 = clazz.GetStaticMethod("sort", "([C)V");
  private static readonly JMethod sort_mid5 = clazz.GetStaticMethod("sort", "([DII)V");
  private static readonly JMethod sort_mid6 = clazz.GetStaticMethod("sort", "([D)V");
  private static readonly JMethod sort_mid7 = clazz.GetStaticMethod("sort", "([FII)V");
  private static readonly JMethod sort_mid8 = clazz.GetStaticMethod("sort", "([JII)V");
  private static readonly JMethod sort_mid9 = clazz.GetStaticMethod("sort", "([J)V");
  private static readonly JMethod sort_mid10 = clazz.GetStaticMethod("sort", "([III)V");
  private static readonly JMethod sort_mid11 = clazz.GetStaticMethod("sort", "([I)V");
  private static readonly JMethod sort_mid12 = clazz.GetStaticMethod("sort", "([SII)V");
  private static readonly JMethod sort_mid13 = clazz.GetStaticMethod("sort", "([S)V");
  
  protected DualPivotQuicksort(JConstructor ctr, params object[] args): base(ctr, args) {}
  public DualPivotQuicksort(JObject other): base(other) {}
  public static JClass JClass { get { return clazz; } }
 
  public static void sort(byte[] arg0) {
   // The target is null because sort is static on the Java side.
   sort_mid0.CallVoid(null, arg0);
  }
 
  public static void sort(byte[] arg0, int arg1, int arg2) {
   // The two ints are forwarded unchanged as the range bounds, and nothing is checked on this
   // side.
   sort_mid1.CallVoid(null, arg0, arg1, arg2);
  }
 
  public static void sort(float[] arg0) {
   sort_mid2.CallVoid(null, arg0);
  }
 
  public static void sort(char[] arg0, int arg1, int arg2) {
   sort_mid3.CallVoid(null, arg0, arg1, arg2);
  }
 
  public static void sort(char[] arg0) {
   sort_mid4.CallVoid(null, arg0);
  }
 
  public static void sort(double[] arg0, int arg1, int arg2) {
   sort_mid5.CallVoid(null, arg0, arg1, arg2);
  }
 
  public static void sort(double[] arg0) {
   sort_mid6.CallVoid(null, arg0);
  }
 
  public static void sort(float[] arg0, int arg1, int arg2) {
   sort_mid7.CallVoid(null, arg0, arg1, arg2);
  }
 
  public static void sort(long[] arg0, int arg1, int arg2) {
   sort_mid8.CallVoid(null, arg0, arg1, arg2);
  }
 
  public static void sort(long[] arg0) {
   sort_mid9.CallVoid(null, arg0);
  }
 
  public static void sort(int[] arg0, int arg1, int arg2) {
   sort_mid10.CallVoid(null, arg0, arg1, arg2);
  }
 
  public static void sort(int[] arg0) {
   sort_mid11.CallVoid(null, arg0);
  }
 
  public static void sort(short[] arg0, int arg1, int arg2) {
   sort_mid12.CallVoid(null, arg0, arg1, arg2);
  }
 
  public static void sort(short[] arg0) {
   sort_mid13.CallVoid(null, arg0);
  }
 }
}
