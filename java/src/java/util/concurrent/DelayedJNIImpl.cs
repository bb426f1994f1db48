/*
 * Wraps an existing Java object that implements the Delayed interface so that .NET code can call
 * it through JNI. Both method handles are looked up on the interface once, and each call forwards
 * with the wrapped reference as the receiver.
 */
namespace java.util.concurrent {
    /*
* This is an auto-generated class. Please do not modify this file.
* Signature: java.util.concurrent.Delayed
*/
    public sealed class DelayedJNIImpl : java.lang.Object, Delayed, java.lang.Comparable {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getDelay_mid0;
        private static readonly Caffeine.Jni.JMethod compareTo_mid1;
        static DelayedJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/Delayed"); // clazz
            getDelay_mid0 = clazz.GetMethod("getDelay", "(Ljava/util/concurrent/TimeUnit;)J");
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
        }
        /// <summary>
        /// This is the only constructor, and it wraps an existing reference; no Java constructor is
        /// resolved for an interface.
        /// </summary>
        public DelayedJNIImpl(Caffeine.Jni.JObject other) : base(other) { }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// The long result is the remaining delay expressed in the unit arg0.
        /// </summary>
        public long getDelay(TimeUnit arg0) {
            long return_;
            return_ = getDelay_mid0
              .CallLong((Caffeine.Jni.JObject)this, (object)arg0);
            return return_;
        }
        /// <summary>
        /// The sign of the returned int orders this object against arg0.
        /// </summary>
        public int compareTo(java.lang.Object arg0) {
            int return_;
            return_ = compareTo_mid1
              .CallInt((Caffeine.Jni.JObject)this, (object)arg0);
            return return_;
        }
    }
}
