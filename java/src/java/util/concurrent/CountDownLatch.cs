/*
 * Wraps java/util/concurrent/CountDownLatch so C# threads can coordinate through a latch held in
 * the JVM. The static constructor caches the int constructor and the await, getCount, countDown
 * and toString methods by JNI descriptor. Each C# method calls its handle on this object, so all
 * counting and blocking happen on the Java side.
 */
namespace java.util.concurrent {
    using Caffeine.Jni;

    public class CountDownLatch : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod await_mid0;
        private static readonly JMethod await_mid1;
        private static readonly JMethod getCount_mid2;
        private static readonly JMethod countDown_mid3;
        private static readonly JMethod toString_mid4;

        static CountDownLatch() {
            clazz = JClass.ForName("java/util/concurrent/CountDownLatch");
            ctor0 = clazz.GetConstructor("(I)V");
            await_mid0 = clazz.GetMethod("await", "(JLjava/util/concurrent/TimeUnit;)Z");
            await_mid1 = clazz.GetMethod("await", "()V");
            getCount_mid2 = clazz.GetMethod("getCount", "()J");
            countDown_mid3 = clazz.GetMethod("countDown", "()V");
            toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// The count is passed as a Java int (descriptor (I)V), and the Java constructor rejects a
        /// negative count.
        /// </summary>
        public CountDownLatch(int arg0) : 
                base(ctor0, new object[]{arg0}) {
        }

        protected CountDownLatch(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public CountDownLatch(JObject other) : base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Returns true once the count reaches zero, or false if the timeout given by the long and
        /// the TimeUnit passes first. The @ lets the Java name await be used as the C# method name.
        /// </summary>
        public virtual bool @await(long arg0, TimeUnit arg1) {
            bool @return = await_mid0.CallBoolean(this, arg0, arg1);
            return @return;
        }

        public virtual void @await() {
            await_mid1.CallVoid(this);
        }

        public virtual long getCount() {
            long @return = getCount_mid2.CallLong(this);
            return @return;
        }

        public virtual void countDown() {
            countDown_mid3.CallVoid(this);
        }

        public override java.lang.String toString() {
            java.lang.String @return = new java.lang.String(toString_mid4.CallObject(this));
            return @return;
        }
    }
}
