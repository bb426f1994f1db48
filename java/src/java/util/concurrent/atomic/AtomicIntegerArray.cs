using c = Caffeine.Jni.JClass;
namespace java.util.concurrent.atomic
{
    /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html">the official Android API</a>.</summary> */
    public class AtomicIntegerArray : java.lang.Object, java.io.Serializable
    {
        /** <summary>The native class handle for AtomicIntegerArray.</summary> */
        private static readonly Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/atomic/AtomicIntegerArray");

        /** <summary>The class reference for AtomicIntegerArray.</summary> */
        public static new Caffeine.Jni.JClass JClass
        {
            // The getter returns the concrete AtomicIntegerArray class handle. Unlike the
            // interface wrappers, this type can also create new VM objects through ctor0 and
            // ctor1.
            get
            {
                return clazz;
            }
        }

        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod get_mid0 = clazz.GetMethod("get", "(I)I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getAndSet_mid1 = clazz.GetMethod("getAndSet", "(II)I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod length_mid2 = clazz.GetMethod("length", "()I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod set_mid3 = clazz.GetMethod("set", "(II)V");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod lazySet_mid4 = clazz.GetMethod("lazySet", "(II)V");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getAndAdd_mid5 = clazz.GetMethod("getAndAdd", "(II)I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod addAndGet_mid6 = clazz.GetMethod("addAndGet", "(II)I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod compareAndSet_mid7 = clazz.GetMethod("compareAndSet", "(III)Z");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod decrementAndGet_mid8 = clazz.GetMethod("decrementAndGet", "(I)I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getAndDecrement_mid9 = clazz.GetMethod("getAndDecrement", "(I)I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getAndIncrement_mid10 = clazz.GetMethod("getAndIncrement", "(I)I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod incrementAndGet_mid11 = clazz.GetMethod("incrementAndGet", "(I)I");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod weakCompareAndSet_mid12 = clazz.GetMethod("weakCompareAndSet", "(III)Z");

        /** <summary>Handle constructor provided for internal use by the library</summary> */
        protected AtomicIntegerArray(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {

        }
        /** <summary>Enhancement over base JNI interface providing strongly-typed initialization. See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#AtomicIntegerArray(int[])">the official Android API</a>.</summary> */
        public AtomicIntegerArray(int[] arg0) : base(ctor0, new object[] { arg0 })
        {
        }
        /** <summary>Enhancement over base JNI interface providing strongly-typed initialization. See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#AtomicIntegerArray(int)">the official Android API</a>.</summary> */
        public AtomicIntegerArray(int arg0) : base(ctor1, new object[] { arg0 })
        {
        }
        /** <summary>The constructor provided for internal use by the library.</summary> */
        public AtomicIntegerArray(Caffeine.Jni.JObject other) : base(other)
        {

        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#get(int)">the official Android API</a>.</summary> */
        public int get(int arg0)
        {
            // arg0 is the element index. Range checks happen inside the VM, not in this wrapper.
            return get_mid0.CallInt(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#getAndSet(int, int)">the official Android API</a>.</summary> */
        public int getAndSet(int arg0, int arg1)
        {
            // Arguments are (index, new value), and the old value is returned.
            return getAndSet_mid1.CallInt(this, arg0, arg1);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#length()">the official Android API</a>.</summary> */
        public int length()
        {
            // length is the element count fixed when the VM array was created.
            return length_mid2.CallInt(this);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#set(int, int)">the official Android API</a>.</summary> */
        public void set(int arg0, int arg1)
        {
            // Arguments are (index, value), in the order of the "(II)V" signature.
            set_mid3.CallVoid(this, arg0, arg1);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#lazySet(int, int)">the official Android API</a>.</summary> */
        public void lazySet(int arg0, int arg1)
        {
            // Same argument order as set. Only the method handle differs.
            lazySet_mid4.CallVoid(this, arg0, arg1);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#getAndAdd(int, int)">the official Android API</a>.</summary> */
        public int getAndAdd(int arg0, int arg1)
        {
            // Arguments are (index, delta), and the value from before the add is returned. For
            // example, with 5 stored, getAndAdd(i, 3) returns 5 and leaves 8.
            return getAndAdd_mid5.CallInt(this, arg0, arg1);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#addAndGet(int, int)">the official Android API</a>.</summary> */
        public int addAndGet(int arg0, int arg1)
        {
            // Same arguments as getAndAdd, but the value after the add is returned: 5 plus 3 gives
            // 8. Overflow wraps as Java int arithmetic does, so adding 1 to 2147483647 yields
            // -2147483648.
            return addAndGet_mid6.CallInt(this, arg0, arg1);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#compareAndSet(int, int, int)">the official Android API</a>.</summary> */
        public bool compareAndSet(int arg0, int arg1, int arg2)
        {
            // Arguments are (index, expected, new), and the order must match "(III)Z". Swapping
            // expected and new silently changes the meaning.
            return compareAndSet_mid7.CallBoolean(this, arg0, arg1, arg2);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#decrementAndGet(int)">the official Android API</a>.</summary> */
        public int decrementAndGet(int arg0)
        {
            // This returns the value after subtracting 1: 5 gives 4.
            return decrementAndGet_mid8.CallInt(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#getAndDecrement(int)">the official Android API</a>.</summary> */
        public int getAndDecrement(int arg0)
        {
            // This returns the value before subtracting 1: 5 gives 5 and stores 4.
            return getAndDecrement_mid9.CallInt(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#getAndIncrement(int)">the official Android API</a>.</summary> */
        public int getAndIncrement(int arg0)
        {
            // This returns the value before adding 1: 5 gives 5 and stores 6.
            return getAndIncrement_mid10.CallInt(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#incrementAndGet(int)">the official Android API</a>.</summary> */
        public int incrementAndGet(int arg0)
        {
            // This returns the value after adding 1: 5 gives 6.
            return incrementAndGet_mid11.CallInt(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#weakCompareAndSet(int, int, int)">the official Android API</a>.</summary> */
        public bool weakCompareAndSet(int arg0, int arg1, int arg2)
        {
            // This takes the same (index, expected, new) order as compareAndSet.
            return weakCompareAndSet_mid12.CallBoolean(this, arg0, arg1, arg2);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/atomic/AtomicIntegerArray.html#toString()">the official Android API</a>.</summary> */
        public override java.lang.String toString()
        {
            // toString_mid13 is declared below but after clazz. Static fields initialise in
            // textual order, so it is ready before any instance method can run.
            return new java.lang.String(toString_mid13.CallObject(this));
        }
        /** <summary>The handle for the constructor of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor("([I)V");
        /** <summary>The handle for the constructor of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JConstructor ctor1 = clazz.GetConstructor("(I)V");
        /** <summary>The handle for the method of <see cref="AtomicIntegerArray"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod toString_mid13 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    }
}
