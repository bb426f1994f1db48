/*
 * Proxy for the Java class that keeps an object reference and an int stamp and updates the pair
 * atomically. Each method is a single JNI call through a handle resolved once, so atomicity comes
 * from the Java object and not from this wrapper. The getters return fresh proxies on every call.
 */
using Caffeine.Jni;

namespace java.util.concurrent.atomic {
    public class AtomicStampedReference : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod get_mid0;
        private static readonly JMethod set_mid1;
        private static readonly JMethod compareAndSet_mid2;
        private static readonly JMethod weakCompareAndSet_mid3;
        private static readonly JMethod getStamp_mid4;
        private static readonly JMethod getReference_mid5;
        private static readonly JMethod attemptStamp_mid6;

        static AtomicStampedReference() {
            clazz = JClass.ForName("java/util/concurrent/atomic/AtomicStampedReference");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Object;I)V");
            get_mid0 = clazz.GetMethod("get", "([I)Ljava/lang/Object;");
            set_mid1 = clazz.GetMethod("set", "(Ljava/lang/Object;I)V");
            compareAndSet_mid2 = clazz.GetMethod("compareAndSet", "(Ljava/lang/Object;Ljava/lang/Object;II)Z");
            weakCompareAndSet_mid3 = clazz.GetMethod("weakCompareAndSet", "(Ljava/lang/Object;Ljava/lang/Object;II)Z");
            getStamp_mid4 = clazz.GetMethod("getStamp", "()I");
            getReference_mid5 = clazz.GetMethod("getReference", "()Ljava/lang/Object;");
            attemptStamp_mid6 = clazz.GetMethod("attemptStamp", "(Ljava/lang/Object;I)Z");
        }

        public AtomicStampedReference(java.lang.Object arg0, int arg1) : base(ctor0, new object[]{arg0, (object)arg1}) {}

        protected AtomicStampedReference(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public AtomicStampedReference(JObject other) : base(other) {}

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// The Java method returns the reference and writes the current stamp into element 0 of the
        /// array it receives, so the array needs at least one element.
        /// </summary>
        public virtual java.lang.Object get(int[] arg0) {
            java.lang.Object ret = new java.lang.Object(get_mid0.CallObject(this, new object[1]{arg0}));
            return ret;
        }

        public virtual void set(java.lang.Object arg0, int arg1) {
            set_mid1.CallVoid(this, new object[2]{arg0, arg1});
        }

        /// <summary>
        /// Succeeds only if the current reference is the same Java object as the first argument and
        /// the stamp equals the third. For example, after set(r, 5), compareAndSet(r, s, 5, 6)
        /// returns true and leaves (s, 6). Repeating the same call then returns false, because the
        /// reference is now s.
        /// </summary>
        public virtual bool compareAndSet(java.lang.Object arg0, java.lang.Object arg1, int arg2, int arg3) {
            bool ret = compareAndSet_mid2.CallBoolean(this, new object[4]{arg0, arg1, arg2, arg3});
            return ret;
        }

        /// <summary>
        /// Java allows this variant to fail even when both values match, so a false result does not
        /// prove a mismatch.
        /// </summary>
        public virtual bool weakCompareAndSet(java.lang.Object arg0, java.lang.Object arg1, int arg2, int arg3) {
            bool ret = weakCompareAndSet_mid3.CallBoolean(this, new object[4]{arg0, arg1, arg2, arg3});
            return ret;
        }

        public virtual int getStamp() {
            int ret = getStamp_mid4.CallInt(this, new object[0]);
            return ret;
        }

        public virtual java.lang.Object getReference() {
            java.lang.Object ret = new java.lang.Object(getReference_mid5.CallObject(this, new object[0]));
            return ret;
        }

        /// <summary>
        /// Changes only the stamp, and only when the current reference is the given object.
        /// </summary>
        public virtual bool attemptStamp(java.lang.Object arg0, int arg1) {
            bool ret = attemptStamp_mid6.CallBoolean(this, new object[2]{arg0, arg1});
            return ret;
        }
    }
}
