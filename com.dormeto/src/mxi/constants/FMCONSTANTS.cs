/*
 * Mirrors a Java class of numbered identifiers as C# literals. The values are assigned here rather
 * than fetched over JNI, so they must be kept equal to the Java values by hand.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.mxi.constants {
  public class FMCONSTANTS : java.lang.Object {
    static readonly JClass clazz = JClass.ForName ("com/dormeto/mxi/constants/FMCONSTANTS");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("()V");
    /// <summary>
    /// Each FM_MASTER_ID_n equals n, for n from 1 through 26, which gives 26 constants;
    /// FM_MASTER_ID_7, for example, is 7.
    /// </summary>
    public static readonly int FM_MASTER_ID_1 = 1;
    public static readonly int FM_MASTER_ID_2 = 2;
    public static readonly int FM_MASTER_ID_3 = 3;
    public static readonly int FM_MASTER_ID_4 = 4;
    public static readonly int FM_MASTER_ID_5 = 5;
    public static readonly int FM_MASTER_ID_6 = 6;
    public static readonly int FM_MASTER_ID_7 = 7;
    public static readonly int FM_MASTER_ID_8 = 8;
    public static readonly int FM_MASTER_ID_9 = 9;
    public static readonly int FM_MASTER_ID_10 = 10;
    public static readonly int FM_MASTER_ID_11 = 11;
    public static readonly int FM_MASTER_ID_12 = 12;
    public static readonly int FM_MASTER_ID_13 = 13;
    public static readonly int FM_MASTER_ID_14 = 14;
    public static readonly int FM_MASTER_ID_15 = 15;
    public static readonly int FM_MASTER_ID_16 = 16;
    public static readonly int FM_MASTER_ID_17 = 17;
    public static readonly int FM_MASTER_ID_18 = 18;
    public static readonly int FM_MASTER_ID_19 = 19;
    public static readonly int FM_MASTER_ID_20 = 20;
    public static readonly int FM_MASTER_ID_21 = 21;
    public static readonly int FM_MASTER_ID_22 = 22;
    public static readonly int FM_MASTER_ID_23 = 23;
    public static readonly int FM_MASTER_ID_24 = 24;
    public static readonly int FM_MASTER_ID_25 = 25;
    public static readonly int FM_MASTER_ID_26 = 26;
    /// <summary>
    /// The constructors create or wrap a Java instance; the constants above need no instance.
    /// </summary>
    public FMCONSTANTS () : base (ctor0) {}
    protected FMCONSTANTS (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public FMCONSTANTS (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
  } // FMCONSTANTS
} //namespace
