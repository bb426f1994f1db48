/*
 * Wraps Java's AtomicLong so C# can read and update a 64-bit value held by a Java object. Each
 * method is a single JNI call on that object, so each one is atomic on the Java side. Two C# calls
 * in a row, such as get followed by set, are not atomic together. The static constructor resolves
 * the class, both constructors and all method IDs once, and the Number conversions override
 * java.lang.Number's members.
 */
using global::Caffeine.Jni;

namespace java.util.concurrent.atomic {
    public class AtomicLong : java.lang.Number, java.io.Serializable {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod get_mid0;
        private static readonly JMethod getAndSet_mid1;
        private static readonly JMethod set_mid2;
        private static readonly JMethod lazySet_mid3;
        private static readonly JMethod getAndAdd_mid4;
        private static readonly JMethod addAndGet_mid5;
        private static readonly JMethod compareAndSet_mid6;
        private static readonly JMethod decrementAndGet_mid7;
        private static readonly JMethod getAndDecrement_mid8;
        private static readonly JMethod getAndIncrement_mid9;
        private static readonly JMethod incrementAndGet_mid10;
        private static readonly JMethod weakCompareAndSet_mid11;
        private static readonly JMethod toString_mid12;
        private static readonly JMethod intValue_mid13;
        private static readonly JMethod longValue_mid14;
        private static readonly JMethod floatValue_mid15;
        private static readonly JMethod doubleValue_mid16;
        static AtomicLong() {
            clazz = JClass.ForName("java/util/concurrent/atomic/AtomicLong");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(J)V");
            get_mid0 = clazz.GetMethod("get", "()J");
            getAndSet_mid1 = clazz.GetMethod("getAndSet", "(J)J");
            set_mid2 = clazz.GetMethod("set", "(J)V");
            lazySet_mid3 = clazz.GetMethod("lazySet", "(J)V");
            getAndAdd_mid4 = clazz.GetMethod("getAndAdd", "(J)J");
            addAndGet_mid5 = clazz.GetMethod("addAndGet", "(J)J");
            compareAndSet_mid6 = clazz.GetMethod("compareAndSet", "(JJ)Z");
            decrementAndGet_mid7 = clazz.GetMethod("decrementAndGet", "()J");
            getAndDecrement_mid8 = clazz.GetMethod("getAndDecrement", "()J");
            getAndIncrement_mid9 = clazz.GetMethod("getAndIncrement", "()J");
            incrementAndGet_mid10 = clazz.GetMethod("incrementAndGet", "()J");
            weakCompareAndSet_mid11 = clazz.GetMethod("weakCompareAndSet", "(JJ)Z");
            toString_mid12 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            intValue_mid13 = clazz.GetMethod("intValue", "()I");
            longValue_mid14 = clazz.GetMethod("longValue", "()J");
            floatValue_mid15 = clazz.GetMethod("floatValue", "()F");
            doubleValue_mid16 = clazz.GetMethod("doubleValue", "()D");
        }

        /// <summary>
        /// The Java no-argument constructor starts the value at 0; the other constructor starts it
        /// at arg0.
        /// </summary>
        public AtomicLong() : base(ctor0, new object[0]) {
        }

        public AtomicLong(long arg0) : base(ctor1, new object[]{arg0}) {
        }

        protected AtomicLong(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public AtomicLong(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        public long get() {
            var __result = get_mid0.CallLong(this);
            return __result;
        }

        /// <summary>
        /// Stores arg0 and returns the value it replaced; with value 7, getAndSet(2) returns 7 and
        /// leaves 2.
        /// </summary>
        public long getAndSet(long arg0) {
            var __result = getAndSet_mid1.CallLong(this, arg0);
            return __result;
        }

        public void set(long arg0) {
            set_mid2.CallVoid(this, arg0);
            return;
        }

        /// <summary>
        /// Works like set, but Java only promises that the write becomes visible to other threads
        /// eventually, not at once.
        /// </summary>
        public void lazySet(long arg0) {
            lazySet_mid3.CallVoid(this, arg0);
            return;
        }

        /// <summary>
        /// Returns the value before adding; with value 5, getAndAdd(3) returns 5 and leaves 8,
        /// while addAndGet(3) would return 8.
        /// </summary>
        public long getAndAdd(long arg0) {
            var __result = getAndAdd_mid4.CallLong(this, arg0);
            return __result;
        }

        public long addAndGet(long arg0) {
            var __result = addAndGet_mid5.CallLong(this, arg0);
            return __result;
        }

        /// <summary>
        /// Sets the value to arg1 only if it currently equals arg0, and reports whether it did.
        /// With value 5, compareAndSet(5, 9) returns true and stores 9, while compareAndSet(4, 9)
        /// returns false and leaves 5.
        /// </summary>
        public bool compareAndSet(long arg0, long arg1) {
            var __result = compareAndSet_mid6.CallBoolean(this, arg0, arg1);
            return __result;
        }

        /// <summary>
        /// The AndGet forms return the new value and the getAnd forms the old one; with value 0,
        /// decrementAndGet returns -1 while getAndDecrement returns 0. Java long arithmetic wraps,
        /// so incrementing Long.MAX_VALUE gives Long.MIN_VALUE.
        /// </summary>
        public long decrementAndGet() {
            var __result = decrementAndGet_mid7.CallLong(this);
            return __result;
        }

        public long getAndDecrement() {
            var __result = getAndDecrement_mid8.CallLong(this);
            return __result;
        }

        public long getAndIncrement() {
            var __result = getAndIncrement_mid9.CallLong(this);
            return __result;
        }

        public long incrementAndGet() {
            var __result = incrementAndGet_mid10.CallLong(this);
            return __result;
        }

        /// <summary>
        /// Has the same contract as compareAndSet, but Java lets it fail spuriously even when the
        /// value matches, so it is meant to be retried in a loop.
        /// </summary>
        public bool weakCompareAndSet(long arg0, long arg1) {
            var __result = weakCompareAndSet_mid11.CallBoolean(this, arg0, arg1);
            return __result;
        }

        public override java.lang.String toString() {
            java.lang.String __fresult = new java.lang.String(toString_mid12.CallObject(this));
            return __fresult;
        }

        /// <summary>
        /// Narrows to 32 bits the way a Java int cast does, keeping the low bits; a value of
        /// 4294967297 gives 1.
        /// </summary>
        public override int intValue() {
            var __result = intValue_mid13.CallInt(this);
            return __result;
        }

        public override long longValue() {
            var __result = longValue_mid14.CallLong(this);
            return __result;
        }

        /// <summary>
        /// Converting to float can lose precision for large values; for example, 16777217 converts
        /// to 16777216.
        /// </summary>
        public override float floatValue() {
            var __result = floatValue_mid15.CallFloat(this);
            return __result;
        }

        public override double doubleValue() {
            var __result = doubleValue_mid16.CallDouble(this);
            return __result;
        }
    }
}
