/*
 * Gives ITask a concrete form for Java task objects that already exist. The only constructor wraps
 * a JObject, and each abstract getter is implemented by calling the same-named Java method through
 * an ID resolved once in the static constructor. getState and validate are inherited from ITask
 * unchanged. Object results are wrapped in new String, Date, InfoXml or TaskParameters proxies on
 * each call.
 */
namespace com.dormeto.scaleupgrader {
    using Caffeine.Jni;
    public sealed class ITaskJNIImpl : ITask {
        static readonly JClass clazz;
        /// <summary>
        /// These hold the same values as in ITask, 10 and 1000. When read through this class name,
        /// these fields are used rather than the base ones.
        /// </summary>
        public static readonly int progressValue1Percent;
        public static readonly int progressValue100Percent;
        static readonly JMethod getName_mid1;
        static readonly JMethod getAdditionalInfo_mid5;
        static readonly JMethod getProgressDurationEstimate_mid7;
        static readonly JMethod getProgressPercentComplete_mid8;
        static readonly JMethod getOverallErrorCode_mid12;
        static readonly JMethod getStartTime_mid13;
        static readonly JMethod getAdditionalInfoXml_mid14;
        static readonly JMethod getErrorInfoXml_mid15;
        static readonly JMethod getParameters_mid16;
        static readonly JMethod getErrorInfo_mid17;
        static ITaskJNIImpl() {
            progressValue1Percent = 10;
            progressValue100Percent = 1000;
            // Binds the same Java ITask class as the base, so these method IDs are looked up on
            // the abstract Java type and invoked on whatever task object is wrapped.
            clazz = JClass.ForName("com/dormeto/scaleupgrader/tasks/ITask");
            getName_mid1 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            getAdditionalInfo_mid5 = clazz.GetMethod("getAdditionalInfo", "()Ljava/lang/String;");
            getProgressDurationEstimate_mid7 = clazz.GetMethod("getProgressDurationEstimate", "()I");
            getProgressPercentComplete_mid8 = clazz.GetMethod("getProgressPercentComplete", "()I");
            getOverallErrorCode_mid12 = clazz.GetMethod("getOverallErrorCode", "()Ljava/lang/String;");
            getStartTime_mid13 = clazz.GetMethod("getStartTime", "()Ljava/util/Date;");
            getAdditionalInfoXml_mid14 = clazz.GetMethod("getAdditionalInfoXml", "()Lcom/dormeto/scaleupgrader/importexport/InfoXml;");
            getErrorInfoXml_mid15 = clazz.GetMethod("getErrorInfoXml", "()Lcom/dormeto/scaleupgrader/importexport/InfoXml;");
            getParameters_mid16 = clazz.GetMethod("getParameters", "()Lcom/dormeto/scaleupgrader/tasks/TaskParameters;");
            getErrorInfo_mid17 = clazz.GetMethod("getErrorInfo", "()Ljava/lang/String;");
        }
        /// <summary>
        /// No constructor here creates a Java object, so instances only ever wrap references
        /// obtained elsewhere.
        /// </summary>
        public ITaskJNIImpl(JObject other) : base(other) {
        }
        public override java.lang.String getName() {
            java.lang.String RET;
            RET = new java.lang.String(getName_mid1.CallObject(this));
            return (RET);
        }
        public override java.lang.String getAdditionalInfo() {
            java.lang.String RET;
            RET = new java.lang.String(getAdditionalInfo_mid5.CallObject(this));
            return (RET);
        }
        public override int getProgressDurationEstimate() {
            int RET;
            RET = getProgressDurationEstimate_mid7.CallInt(this);
            return (RET);
        }
        public override int getProgressPercentComplete() {
            int RET;
            // The Java int is passed back as it is. Reading it on the 1000-step scale of the
            // progress constants is left to the caller.
            RET = getProgressPercentComplete_mid8.CallInt(this);
            return (RET);
        }
        public override java.lang.String getOverallErrorCode() {
            java.lang.String RET;
            RET = new java.lang.String(getOverallErrorCode_mid12.CallObject(this));
            return (RET);
        }
        public override java.util.Date getStartTime() {
            java.util.Date RET;
            // A new Date proxy is built around whatever reference the Java getStartTime returns.
            RET = new java.util.Date(getStartTime_mid13.CallObject(this));
            return (RET);
        }
        public override InfoXml getAdditionalInfoXml() {
            InfoXml RET;
            RET = new InfoXml(getAdditionalInfoXml_mid14.CallObject(this));
            return (RET);
        }
        public override InfoXml getErrorInfoXml() {
            InfoXml RET;
            RET = new InfoXml(getErrorInfoXml_mid15.CallObject(this));
            return (RET);
        }
        public override TaskParameters getParameters() {
            TaskParameters RET;
            // The parameters object is wrapped in a new TaskParameters proxy each time, so
            // repeated calls give separate C# objects.
            RET = new TaskParameters(getParameters_mid16.CallObject(this));
            return (RET);
        }
        public override java.lang.String getErrorInfo() {
            java.lang.String RET;
            RET = new java.lang.String(getErrorInfo_mid17.CallObject(this));
            return (RET);
        }
    }
}
