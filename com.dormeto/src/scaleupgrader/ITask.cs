/*
 * Maps the abstract Java type com/dormeto/scaleupgrader/tasks/ITask, whose members report a task's
 * name, state, progress, timing, parameters, and error or extra info. Most getters are declared
 * abstract here, so a concrete subclass must supply them. getState and validate are the only
 * members with bodies, and both call the Java methods through IDs resolved in the static
 * constructor. The nested TASK_STATE wraps the Java state enum and caches its nine constants at
 * type load.
 */
namespace com.dormeto.scaleupgrader {
    using Caffeine.Jni;
    public abstract class ITask : java.lang.Object, java.io.Serializable {
        static readonly JClass clazz;
        /// <summary>
        /// By these values, one percent is 10 units and full progress is 1000. So a progress value
        /// of 255 reads as 25.5 percent, and the scale has 1000 steps.
        /// </summary>
        public static readonly int progressValue1Percent;
        public static readonly int progressValue100Percent;
        static readonly JMethod getName_mid1;
        static readonly JMethod getState_mid2;
        static readonly JMethod getAdditionalInfo_mid5;
        static readonly JMethod getProgressDurationEstimate_mid7;
        static readonly JMethod getProgressPercentComplete_mid8;
        static readonly JMethod getOverallErrorCode_mid12;
        static readonly JMethod getStartTime_mid13;
        static readonly JMethod getAdditionalInfoXml_mid14;
        static readonly JMethod getErrorInfoXml_mid15;
        static readonly JMethod getParameters_mid16;
        static readonly JMethod getErrorInfo_mid17;
        static readonly JMethod validate_mid18;
        static ITask() {
            progressValue1Percent = 10;
            progressValue100Percent = 1000;
            clazz = JClass.ForName("com/dormeto/scaleupgrader/tasks/ITask");
            getName_mid1 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            // getState returns the nested enum, so its descriptor names ITask$TASK_STATE.
            getState_mid2 = clazz.GetMethod("getState", "()Lcom/dormeto/scaleupgrader/tasks/ITask$TASK_STATE;");
            getAdditionalInfo_mid5 = clazz.GetMethod("getAdditionalInfo", "()Ljava/lang/String;");
            getProgressDurationEstimate_mid7 = clazz.GetMethod("getProgressDurationEstimate", "()I");
            getProgressPercentComplete_mid8 = clazz.GetMethod("getProgressPercentComplete", "()I");
            getOverallErrorCode_mid12 = clazz.GetMethod("getOverallErrorCode", "()Ljava/lang/String;");
            getStartTime_mid13 = clazz.GetMethod("getStartTime", "()Ljava/util/Date;");
            // InfoXml comes from the importexport package, and the descriptor must match that Java
            // class name exactly.
            getAdditionalInfoXml_mid14 = clazz.GetMethod("getAdditionalInfoXml", "()Lcom/dormeto/scaleupgrader/importexport/InfoXml;");
            getErrorInfoXml_mid15 = clazz.GetMethod("getErrorInfoXml", "()Lcom/dormeto/scaleupgrader/importexport/InfoXml;");
            getParameters_mid16 = clazz.GetMethod("getParameters", "()Lcom/dormeto/scaleupgrader/tasks/TaskParameters;");
            getErrorInfo_mid17 = clazz.GetMethod("getErrorInfo", "()Ljava/lang/String;");
            validate_mid18 = clazz.GetMethod("validate", "()Z");
        }
        protected ITask(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>
        /// Wraps an existing Java reference. ITask is abstract, so callers reach this through a
        /// subclass.
        /// </summary>
        public ITask(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return (clazz);
            }
        }
        public abstract java.lang.String getName();
        /// <summary>
        /// Virtual, so a subclass may replace it. The default calls the Java getState and wraps the
        /// result as a new TASK_STATE.
        /// </summary>
        public virtual TASK_STATE getState() {
            TASK_STATE RET;
            RET = new TASK_STATE(getState_mid2.CallObject(this));
            return (RET);
        }
        public abstract java.lang.String getAdditionalInfo();
        public abstract int getProgressDurationEstimate();
        public abstract int getProgressPercentComplete();
        public abstract java.lang.String getOverallErrorCode();
        public abstract java.util.Date getStartTime();
        public abstract java.lang.String getErrorInfo();
        public abstract InfoXml getAdditionalInfoXml();
        public abstract InfoXml getErrorInfoXml();
        public abstract TaskParameters getParameters();
        /// <summary>
        /// Returns the Java validate result as it comes back; this wrapper adds no checks of its
        /// own.
        /// </summary>
        public virtual bool validate() {
            bool RET;
            RET = validate_mid18.CallBoolean(this);
            return (RET);
        }
        /// <summary>
        /// Wraps the Java enum ITask$TASK_STATE, whose constants are exposed as static fields
        /// filled at type load.
        /// </summary>
        public sealed class TASK_STATE : java.lang.Enum {
            static readonly JClass clazz;
            static readonly JMethod values_mid0;
            static readonly JMethod valueOf_mid1;
            static readonly JMethod isEqual_mid2;
            static readonly JMethod getOrdinal_mid3;
            static readonly JMethod toString_mid4;
            public static readonly TASK_STATE Unknown;
            public static readonly TASK_STATE Initial;
            public static readonly TASK_STATE Queued;
            public static readonly TASK_STATE Processing;
            public static readonly TASK_STATE Waiting;
            public static readonly TASK_STATE CompleteOk;
            public static readonly TASK_STATE CompleteWarning;
            public static readonly TASK_STATE CompleteError;
            public static readonly TASK_STATE Cancelled;
            static TASK_STATE() {
                clazz = JClass.ForName("com/dormeto/scaleupgrader/tasks/ITask$TASK_STATE");
                values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/scaleupgrader/tasks/ITask$TASK_STATE;");
                valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/scaleupgrader/tasks/ITask$TASK_STATE;");
                isEqual_mid2 = clazz.GetMethod("isEqual", "(Ljava/lang/Object;)Z");
                getOrdinal_mid3 = clazz.GetMethod("getOrdinal", "()I");
                toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                // These lines must follow the method lookups above, because valueOf uses
                // valueOf_mid1; moved earlier, they would call through an unset field. Each name
                // has to match a Java constant exactly, including case.
                Unknown = valueOf((java.lang.String)"Unknown");
                Initial = valueOf((java.lang.String)"Initial");
                Queued = valueOf((java.lang.String)"Queued");
                Processing = valueOf((java.lang.String)"Processing");
                Waiting = valueOf((java.lang.String)"Waiting");
                CompleteOk = valueOf((java.lang.String)"CompleteOk");
                CompleteWarning = valueOf((java.lang.String)"CompleteWarning");
                CompleteError = valueOf((java.lang.String)"CompleteError");
                Cancelled = valueOf((java.lang.String)"Cancelled");
            }
            protected TASK_STATE(JConstructor ctr, params object[] args) : base(ctr, args) {
            }
            public TASK_STATE(JObject other) : base(other) {
            }
            public static JClass JClass {
                get {
                    return (clazz);
                }
            }
            public static TASK_STATE[] values() {
                TASK_STATE[] RET;
                RET = ((TASK_STATE[])new JObjectArray(values_mid0.CallObject(null)).Elements);
                return (RET);
            }
            public static TASK_STATE valueOf(java.lang.String arg0) {
                TASK_STATE RET;
                RET = new TASK_STATE(valueOf_mid1.CallObject(null, arg0));
                return (RET);
            }
            /// <summary>
            /// Each getState or valueOf call builds a new C# wrapper, so two wrappers of the same
            /// state are separate objects. Compare states with isEqual, which asks the Java side,
            /// rather than by reference.
            /// </summary>
            public bool isEqual(java.lang.Object arg0) {
                bool RET;
                RET = isEqual_mid2.CallBoolean(this, arg0);
                return (RET);
            }
            /// <summary>
            /// Calls this enum's own Java getOrdinal method through its method ID and returns a
            /// primitive int.
            /// </summary>
            public int getOrdinal() {
                int RET;
                RET = getOrdinal_mid3.CallInt(this);
                return (RET);
            }
            /// <summary>
            /// Overrides toString to return the Java toString result wrapped as java.lang.String.
            /// </summary>
            public override java.lang.String toString() {
                java.lang.String RET;
                RET = new java.lang.String(toString_mid4.CallObject(this));
                return (RET);
            }
        }
    }
}
