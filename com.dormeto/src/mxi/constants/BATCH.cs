/*
 * Mirrors integer and long constants of a Java class as C# literals. The values are assigned here
 * rather than read through JNI, so they must be kept equal to the Java side by hand. Several
 * status codes equal a base status plus an offset, as traced below.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.mxi.constants {
  public class BATCH : java.lang.Object {
    static readonly JClass clazz = JClass.ForName ("com/dormeto/mxi/constants/BATCH");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("()V");
    /// <summary>
    /// Base statuses run from 0 to 7; the derived codes further down match these bases plus
    /// ACTIVE_OFFSET, TIMED_OUT_OFFSET or DBS_LIMIT.
    /// </summary>
    public static readonly int STATUS_OK = 0;
    public static readonly int STATUS_WARNING = 1;
    public static readonly int STATUS_PROCESSING = 2;
    public static readonly int STATUS_PENDING = 3;
    public static readonly int STATUS_SCHEDULED = 4;
    public static readonly int STATUS_ERROR = 5;
    public static readonly int STATUS_TIMED_OUT = 6;
    public static readonly int STATUS_DISABLE = 7;
    public static readonly int STATUS_NOT_SDM_CAPABLE = -1;
    /// <summary>
    /// Numerically STATUS_OK plus ACTIVE_OFFSET (0 + 10 = 10), and STATUS_PROC_ERROR is
    /// STATUS_ERROR plus the same offset (5 + 10 = 15).
    /// </summary>
    public static readonly int STATUS_PROC_OK = 10;
    public static readonly int STATUS_PROC_ERROR = 15;
    /// <summary>
    /// The timed-out codes match base plus TIMED_OUT_OFFSET: 0 + 20 = 20, 5 + 20 = 25, 7 + 20 = 27,
    /// and STATUS_TIMED_OUT plus 20 gives 26.
    /// </summary>
    public static readonly int STATUS_TIMED_OUT_OK = 20;
    public static readonly int STATUS_TIMED_OUT_ERROR = 25;
    public static readonly int STATUS_TIMED_OUT_DISABLE = 27;
    public static readonly int STATUS_TIMED_OUT_NOT_HEAD_OF_Q = 26;
    /// <summary>
    /// These add DBS_LIMIT on top: 27 + 100 = 127 and 7 + 100 = 107.
    /// </summary>
    public static readonly int STATUS_DBS_TIME_OUT_DISABLE = 127;
    public static readonly int STATUS_DBS_DISABLE = 107;
    public static readonly int ACTIVE_OFFSET = 10;
    public static readonly int TIMED_OUT_OFFSET = 20;
    public static readonly int DBS_LIMIT = 100;
    public static readonly long FAKE_BATCH_ID = -2;
    public static readonly int STATUS_TERMINATED = 31;
    public static readonly int STATUS_ACKNOWLEDGED_TIME_OUT = 32;
    public static readonly int STATUS_TERMINATED_BY_DISABLE = 33;
    public static readonly int STATUS_MISSING_SCALES_TO_ROUTE = 34;
    public static readonly int STATUS_UNKNOWN = -10000;
    /// <summary>
    /// Holds the same value as STATUS_TERMINATED, 31.
    /// </summary>
    public static readonly int PREMATURELY_STOPPED_LIMIT = 31;
    public static readonly int STATUS_CORRUPTED = 10003;
    public static readonly int MENU_DESIGN_DEFAULT_VALUE = 1;
    public static readonly int HOME_MENU_DEFAULT_VALUE = 1;
    public static readonly int META_ROUTING_DATA_MAX_LENGTH = 200;
    public static readonly int META_TYPE_PRIORITY = 1;
    public static readonly int META_TYPE_NORMAL = 2;
    public static readonly int META_TYPE_SCHEDULED = 3;
    public BATCH () : base (ctor0) {}
    protected BATCH (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public BATCH (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
  } // BATCH
} //namespace
