/*
 * Wraps the Java TaskHandle class in the tasks package, the value that TaskManager returns when it
 * starts a task and takes back to query, log, cancel or remove it. The no-argument constructor
 * creates a new Java handle, and the JObject constructor wraps one returned from Java. generate,
 * equals, toString and hashCode all run on the Java object. Handles can therefore be compared and
 * hashed by their Java identity rules rather than by C# wrapper identity.
 */
namespace com.dormeto.scaleupgrader {
    public class TaskHandle : java.lang.Object, java.io.Serializable {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod generate_mid0;
        private static readonly Caffeine.Jni.JMethod equals_mid1;
        private static readonly Caffeine.Jni.JMethod toString_mid2;
        private static readonly Caffeine.Jni.JMethod hashCode_mid3;
        static TaskHandle() {
            // The Java class lives in the tasks subpackage, although this C# type sits one
            // namespace higher.
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/scaleupgrader/tasks/TaskHandle");
            ctor0 = clazz.GetConstructor("()V");
            generate_mid0 = clazz.GetMethod("generate", "()V");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
        }
        /// <summary>
        /// Creates a new Java TaskHandle through its no-argument constructor.
        /// </summary>
        public TaskHandle() : base(ctor0, new object[0]) {
        }
        protected TaskHandle(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public TaskHandle(Caffeine.Jni.JObject other) : base(other) {
        }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Calls the Java generate method on this handle, and it returns nothing.
        /// </summary>
        public virtual void generate() {
            generate_mid0.CallVoid((Caffeine.Jni.JObject)this, new object[0]);
        }
        /// <summary>
        /// Two wrappers around handles compare by the Java equals method, not by C# reference.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            Caffeine.Jni.JMethod method = equals_mid1;
            TaskHandle self = this;
            bool result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallBoolean((Caffeine.Jni.JObject)self, args);
            return result;
        }
        /// <summary>
        /// The Java string is wrapped in a new java.lang.String object on each call.
        /// </summary>
        public override java.lang.String toString() {
            java.lang.String result = new java.lang.String(toString_mid2.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Hashing is delegated to Java so that it matches the Java equals method.
        /// </summary>
        public override int hashCode() {
            int result = hashCode_mid3.CallInt((Caffeine.Jni.JObject)this, new object[0]);
            return result;
        }
    }
}
