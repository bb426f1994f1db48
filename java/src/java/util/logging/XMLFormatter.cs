/*
 * Wraps the Java logging XMLFormatter through JNI, resolving its class, its no-argument
 * constructor and three methods once in the static constructor. Each override forwards to the Java
 * object and wraps the string it returns. A handler using this formatter gets the text for each
 * record from format, and the text before and after all records from getHead and getTail.
 */
namespace java.util.logging {
    /*
* This is an auto-generated class. Please do not modify this file.
* Signature: java.util.logging.XMLFormatter
*/
    public class XMLFormatter : Formatter {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod format_mid0;
        private static readonly Caffeine.Jni.JMethod getHead_mid1;
        private static readonly Caffeine.Jni.JMethod getTail_mid2;
        static XMLFormatter() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/logging/XMLFormatter"); // clazz
            ctor0 = clazz.GetConstructor("()V"); // ctor0
            format_mid0 = clazz.GetMethod("format", "(Ljava/util/logging/LogRecord;)Ljava/lang/String;");
            getHead_mid1 = clazz.GetMethod("getHead", "(Ljava/util/logging/Handler;)Ljava/lang/String;");
            getTail_mid2 = clazz.GetMethod("getTail", "(Ljava/util/logging/Handler;)Ljava/lang/String;");
        }
        /// <summary>
        /// Creates a new Java XMLFormatter; apart from this, instances come only from subclasses or
        /// from wrapping an existing reference.
        /// </summary>
        public XMLFormatter() : base(ctor0) { }
        protected XMLFormatter(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }
        public XMLFormatter(Caffeine.Jni.JObject other) : base(other) { }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// The record is formatted on the Java side; arg0 is passed as its Java reference, and the
        /// text comes back as a new String wrapper.
        /// </summary>
        public override java.lang.String format(LogRecord arg0) {
            java.lang.String return_;
            return_ = new java.lang.String(format_mid0
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0));
            return return_;
        }
        /// <summary>
        /// getHead and this method's partner getTail both take the Handler that the output goes to
        /// and return the text that comes before or after the records.
        /// </summary>
        public override java.lang.String getHead(Handler arg0) {
            java.lang.String return_;
            return_ = new java.lang.String(getHead_mid1
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0));
            return return_;
        }
        public override java.lang.String getTail(Handler arg0) {
            java.lang.String return_;
            return_ = new java.lang.String(getTail_mid2
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0));
            return return_;
        }
    }
}
