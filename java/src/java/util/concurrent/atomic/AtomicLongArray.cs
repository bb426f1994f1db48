using System;
using Caffeine.Logging;
using Caffeine.Jni;

namespace java.util.concurrent.atomic
{
    public class AtomicLongArray : java.lang.Object, java.io.Serializable
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod get_mid0;
        private static readonly Caffeine.Jni.JMethod getAndSet_mid1;
        private static readonly Caffeine.Jni.JMethod length_mid2;
        private static readonly Caffeine.Jni.JMethod set_mid3;
        private static readonly Caffeine.Jni.JMethod lazySet_mid4;
        private static readonly Caffeine.Jni.JMethod getAndAdd_mid5;
        private static readonly Caffeine.Jni.JMethod addAndGet_mid6;
        private static readonly Caffeine.Jni.JMethod compareAndSet_mid7;
        private static readonly Caffeine.Jni.JMethod decrementAndGet_mid8;
        private static readonly Caffeine.Jni.JMethod getAndDecrement_mid9;
        private static readonly Caffeine.Jni.JMethod getAndIncrement_mid10;
        private static readonly Caffeine.Jni.JMethod incrementAndGet_mid11;
        private static readonly Caffeine.Jni.JMethod weakCompareAndSet_mid12;
        private static readonly Caffeine.Jni.JMethod toString_mid13;

        static AtomicLongArray() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/atomic/AtomicLongArray");
            // "([J)V" takes a long array giving the initial elements. "(I)V" takes only a length,
            // and Java starts every element at zero.
            ctor0 = clazz.GetConstructor("([J)V");
            ctor1 = clazz.GetConstructor("(I)V");
            get_mid0 = clazz.GetMethod("get", "(I)J");
            getAndSet_mid1 = clazz.GetMethod("getAndSet", "(IJ)J");
            length_mid2 = clazz.GetMethod("length", "()I");
            set_mid3 = clazz.GetMethod("set", "(IJ)V");
            lazySet_mid4 = clazz.GetMethod("lazySet", "(IJ)V");
            getAndAdd_mid5 = clazz.GetMethod("getAndAdd", "(IJ)J");
            addAndGet_mid6 = clazz.GetMethod("addAndGet", "(IJ)J");
            compareAndSet_mid7 = clazz.GetMethod("compareAndSet", "(IJJ)Z");
            decrementAndGet_mid8 = clazz.GetMethod("decrementAndGet", "(I)J");
            getAndDecrement_mid9 = clazz.GetMethod("getAndDecrement", "(I)J");
            getAndIncrement_mid10 = clazz.GetMethod("getAndIncrement", "(I)J");
            incrementAndGet_mid11 = clazz.GetMethod("incrementAndGet", "(I)J");
            weakCompareAndSet_mid12 = clazz.GetMethod("weakCompareAndSet", "(IJJ)Z");
            toString_mid13 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        public AtomicLongArray(long[] arg0)
            : base(ctor0, new object[]{ arg0 })
        {}

        public AtomicLongArray(int arg0)
            : base(ctor1, new object[]{ arg0 })
        {}

        /**<summary>For internal use only.</summary>*/
        protected AtomicLongArray(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {}

        /**<summary>Constructor for wrapping a JObject into a JNI proxy class.</summary>*/
        public AtomicLongArray(Caffeine.Jni.JObject other)
            : base(other)
        {}

        /**<summary>Returns the class object for AtomicLongArray.</summary>*/
        public static new Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        /**<summary>Calls AtomicLongArray.get.</summary>*/
        public long get(int arg0)
        {
            // Reads element arg0; Java rejects any index outside 0 to length()-1.
            long __ret = get_mid0.CallLong(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.getAndSet.</summary>*/
        public long getAndSet(int arg0, long arg1)
        {
            // Stores arg1 and returns the element's old value: on an element holding 4,
            // getAndSet(i, 9) returns 4 and leaves 9.
            long __ret = getAndSet_mid1.CallLong(this, new object[] { arg0, arg1 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.length.</summary>*/
        public int length()
        {
            int __ret = length_mid2.CallInt(this, new object[] {  });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.set.</summary>*/
        public void set(int arg0, long arg1)
        {
            set_mid3.CallVoid(this, new object[] { arg0, arg1 });
        }

        /**<summary>Calls AtomicLongArray.lazySet.</summary>*/
        public void lazySet(int arg0, long arg1)
        {
            // Stores arg1 like set, but Java lets the write become visible to other threads later.
            lazySet_mid4.CallVoid(this, new object[] { arg0, arg1 });
        }

        /**<summary>Calls AtomicLongArray.getAndAdd.</summary>*/
        public long getAndAdd(int arg0, long arg1)
        {
            // Adds arg1 and returns the value from before the add: with element 10, getAndAdd(i,
            // 3) returns 10 and leaves 13, whereas addAndGet(i, 3) would return 13.
            long __ret = getAndAdd_mid5.CallLong(this, new object[] { arg0, arg1 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.addAndGet.</summary>*/
        public virtual long addAndGet(int arg0, long arg1)
        {
            long __ret = addAndGet_mid6.CallLong(this, new object[] { arg0, arg1 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.compareAndSet.</summary>*/
        public bool compareAndSet(int arg0, long arg1, long arg2)
        {
            // arg1 is the expected value and arg2 the new one. On an element holding 5,
            // compareAndSet(i, 5, 7) stores 7 and returns true, while compareAndSet(i, 6, 7)
            // changes nothing and returns false.
            bool __ret = compareAndSet_mid7.CallBoolean(this, new object[] { arg0, arg1, arg2 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.decrementAndGet.</summary>*/
        public long decrementAndGet(int arg0)
        {
            // The decrement and increment methods differ only in whether the result is read before
            // or after the change. On an element holding 5, decrementAndGet returns 4 and
            // getAndDecrement returns 5; both leave 4.
            long __ret = decrementAndGet_mid8.CallLong(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.getAndDecrement.</summary>*/
        public long getAndDecrement(int arg0)
        {
            long __ret = getAndDecrement_mid9.CallLong(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.getAndIncrement.</summary>*/
        public long getAndIncrement(int arg0)
        {
            long __ret = getAndIncrement_mid10.CallLong(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.incrementAndGet.</summary>*/
        public long incrementAndGet(int arg0)
        {
            long __ret = incrementAndGet_mid11.CallLong(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.weakCompareAndSet.</summary>*/
        public bool weakCompareAndSet(int arg0, long arg1, long arg2)
        {
            // Takes the same arguments as compareAndSet, but Java may return false even when the
            // element equals arg1. A false result therefore does not prove the element differed.
            bool __ret = weakCompareAndSet_mid12.CallBoolean(this, new object[] { arg0, arg1, arg2 });
            return __ret;
        }

        /**<summary>Calls AtomicLongArray.toString.</summary>*/
        public override java.lang.String toString()
        {
            // The Java string reference that comes back is wrapped in a new java.lang.String
            // proxy.
            java.lang.String __ret = new java.lang.String(toString_mid13.CallObject(this, new object[] {  }));
            return __ret;
        }
    }
}
