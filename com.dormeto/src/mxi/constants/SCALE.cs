/*
 * Groups integer codes for scale activity, connection sync, sync status, response flags and SDM
 * capability. It also wraps the nested Java enum SCALE$ScaleSyncEnum. The codes are assigned in C#
 * in the static constructor, not read from the Java class, so a change on the Java side does not
 * show up here. The nested enum follows the usual wrapper pattern: resolve method IDs once, then
 * call through them.
 */
namespace com.dormeto.mxi.constants {
    using Caffeine.Jni;
    public class SCALE : java.lang.Object {
        static readonly JClass clazz;
        /// <summary>
        /// These fields are static readonly rather than const, so they cannot be used as case
        /// labels in a switch. Compare them with if or equality instead.
        /// </summary>
        public static readonly int ACTIVE_VAL_FALSE;
        public static readonly int ACTIVE_VAL_TRUE;
        public static readonly int ACTIVE_VAL_FALSE_DBS;
        public static readonly int ENABLE_ERROR;
        public static readonly int CONNS_SYNC;
        public static readonly int CONN1_NOT_SYNC;
        public static readonly int CONN2_NOT_SYNC;
        public static readonly int CONNS_NOT_SYNC;
        public static readonly int STATUS_SYNC;
        public static readonly int STATUS_DESYNC;
        public static readonly int RESPONSE_FLAG_OK;
        public static readonly int RESPONSE_FLAG_CONSOLE_BATCH;
        public static readonly int RESPONSE_FLAG_CONSOLE_ACKNOWLEDGE;
        public static readonly int RESPONSE_FLAG_CORRECTED;
        public static readonly int SDM_NOT_CAPABLE;
        public static readonly int SDM_CAPABLE;
        static readonly JConstructor ctor0;
        static SCALE() {
            ACTIVE_VAL_FALSE = 0;
            ACTIVE_VAL_TRUE = 1;
            // ACTIVE_VAL_FALSE_DBS and ENABLE_ERROR both hold 2, so a bare value of 2 does not say
            // which group it came from.
            ACTIVE_VAL_FALSE_DBS = 2;
            ENABLE_ERROR = 2;
            CONNS_SYNC = 0;
            CONN1_NOT_SYNC = 1;
            // The connection codes add up: CONN1_NOT_SYNC (1) plus CONN2_NOT_SYNC (10) gives
            // CONNS_NOT_SYNC (11). CONNS_SYNC (0) has neither part set.
            CONN2_NOT_SYNC = 10;
            CONNS_NOT_SYNC = 11;
            STATUS_SYNC = 0;
            STATUS_DESYNC = 1;
            RESPONSE_FLAG_OK = 0;
            RESPONSE_FLAG_CONSOLE_BATCH = 1;
            RESPONSE_FLAG_CONSOLE_ACKNOWLEDGE = 2;
            RESPONSE_FLAG_CORRECTED = 3;
            SDM_NOT_CAPABLE = 0;
            SDM_CAPABLE = 1;
            clazz = JClass.ForName("com/dormeto/mxi/constants/SCALE");
            // Binds the Java no-argument constructor, descriptor ()V, which the public
            // parameterless constructor uses.
            ctor0 = clazz.GetConstructor("()V");
        }
        /// <summary>
        /// Creates a new Java SCALE object through ctor0 rather than wrapping an existing
        /// reference.
        /// </summary>
        public SCALE() : base(ctor0) {
        }
        protected SCALE(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public SCALE(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return (clazz);
            }
        }
        /// <summary>
        /// SCALE$ScaleSyncEnum is the JNI name of the nested Java enum, hence the dollar sign in
        /// the lookups below.
        /// </summary>
        public sealed class ScaleSyncEnum : java.lang.Enum {
            static readonly JClass clazz;
            static readonly JMethod values_mid0;
            static readonly JMethod valueOf_mid1;
            static readonly JMethod getEnumByCode_mid2;
            static readonly JMethod getCode_mid3;
            static ScaleSyncEnum() {
                clazz = JClass.ForName("com/dormeto/mxi/constants/SCALE$ScaleSyncEnum");
                values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/mxi/constants/SCALE$ScaleSyncEnum;");
                valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/mxi/constants/SCALE$ScaleSyncEnum;");
                // getEnumByCode takes a boxed java.lang.Integer, not a primitive int, while
                // getCode returns a primitive int (descriptor I).
                getEnumByCode_mid2 = clazz.GetStaticMethod("getEnumByCode", "(Ljava/lang/Integer;)Lcom/dormeto/mxi/constants/SCALE$ScaleSyncEnum;");
                getCode_mid3 = clazz.GetMethod("getCode", "()I");
            }
            protected ScaleSyncEnum(JConstructor ctr, params object[] args) : base(ctr, args) {
            }
            public ScaleSyncEnum(JObject other) : base(other) {
            }
            public static JClass JClass {
                get {
                    return (clazz);
                }
            }
            public static ScaleSyncEnum[] values() {
                ScaleSyncEnum[] RET;
                RET = ((ScaleSyncEnum[])new JObjectArray(values_mid0.CallObject(null)).Elements);
                return (RET);
            }
            public static ScaleSyncEnum valueOf(java.lang.String arg0) {
                ScaleSyncEnum RET;
                RET = new ScaleSyncEnum(valueOf_mid1.CallObject(null, arg0));
                return (RET);
            }
            public static ScaleSyncEnum getEnumByCode(java.lang.Integer arg0) {
                ScaleSyncEnum RET;
                RET = new ScaleSyncEnum(getEnumByCode_mid2.CallObject(null, arg0));
                return (RET);
            }
            public int getCode() {
                int RET;
                RET = getCode_mid3.CallInt(this);
                return (RET);
            }
        }
    }
}
