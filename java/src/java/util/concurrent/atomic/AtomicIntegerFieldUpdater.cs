/*
 * Gives C# an abstract view of Java's AtomicIntegerFieldUpdater through the Caffeine.Jni bridge.
 * The static constructor resolves the Java class and a JMethod handle per operation. The
 * non-abstract members forward to Java by packing the target object and int values into an args
 * array in descriptor order, then reading the int result. get, set, lazySet, compareAndSet and
 * weakCompareAndSet are abstract, so a subclass must supply them. The static newUpdater returns
 * the concrete AtomicIntegerFieldUpdaterJNIImpl wrapper around the Java updater it obtains.
 */
using Caffeine.Jni;
using System;

namespace java.util.concurrent.atomic
{
    public abstract class AtomicIntegerFieldUpdater : java.lang.Object
    {
        private static readonly JClass clazz;
        private static readonly JMethod get_mid0;
        private static readonly JMethod getAndSet_mid1;
        private static readonly JMethod set_mid2;
        private static readonly JMethod newUpdater_mid3;
        private static readonly JMethod lazySet_mid4;
        private static readonly JMethod getAndAdd_mid5;
        private static readonly JMethod addAndGet_mid6;
        private static readonly JMethod compareAndSet_mid7;
        private static readonly JMethod decrementAndGet_mid8;
        private static readonly JMethod getAndDecrement_mid9;
        private static readonly JMethod getAndIncrement_mid10;
        private static readonly JMethod incrementAndGet_mid11;
        private static readonly JMethod weakCompareAndSet_mid12;

        static AtomicIntegerFieldUpdater()
        {
            clazz = JClass.ForName("java/util/concurrent/atomic/AtomicIntegerFieldUpdater");
            get_mid0 = clazz.GetMethod("get", "(Ljava/lang/Object;)I");
            getAndSet_mid1 = clazz.GetMethod("getAndSet", "(Ljava/lang/Object;I)I");
            set_mid2 = clazz.GetMethod("set", "(Ljava/lang/Object;I)V");
            // newUpdater is the only handle looked up with GetStaticMethod, because it is static
            // in Java. Its descriptor takes a Class and a String and returns an
            // AtomicIntegerFieldUpdater.
            newUpdater_mid3 = clazz.GetStaticMethod("newUpdater", "(Ljava/lang/Class;Ljava/lang/String;)Ljava/util/concurrent/atomic/AtomicIntegerFieldUpdater;");
            lazySet_mid4 = clazz.GetMethod("lazySet", "(Ljava/lang/Object;I)V");
            getAndAdd_mid5 = clazz.GetMethod("getAndAdd", "(Ljava/lang/Object;I)I");
            addAndGet_mid6 = clazz.GetMethod("addAndGet", "(Ljava/lang/Object;I)I");
            // compareAndSet and weakCompareAndSet take the target Object, then two ints (II), the
            // expected value before the new one, and return Z.
            compareAndSet_mid7 = clazz.GetMethod("compareAndSet", "(Ljava/lang/Object;II)Z");
            decrementAndGet_mid8 = clazz.GetMethod("decrementAndGet", "(Ljava/lang/Object;)I");
            getAndDecrement_mid9 = clazz.GetMethod("getAndDecrement", "(Ljava/lang/Object;)I");
            getAndIncrement_mid10 = clazz.GetMethod("getAndIncrement", "(Ljava/lang/Object;)I");
            incrementAndGet_mid11 = clazz.GetMethod("incrementAndGet", "(Ljava/lang/Object;)I");
            weakCompareAndSet_mid12 = clazz.GetMethod("weakCompareAndSet", "(Ljava/lang/Object;II)Z");
        }

        /// <summary>
        /// Hands a JConstructor and its arguments to the base class, for subclasses that build
        /// their object through a constructor handle rather than wrapping an existing reference.
        /// </summary>
        protected AtomicIntegerFieldUpdater(JConstructor ctr, params object[] args) : base(ctr, args)
        {

        }

        /// <summary>
        /// Wraps an existing Java reference. Although public, it can only be reached from derived
        /// classes because the class is abstract.
        /// </summary>
        public AtomicIntegerFieldUpdater(JObject other) : base(other)
        {

        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Abstract, so there is no Java forwarding here and each subclass decides how get reaches
        /// the Java updater. The same holds for set, lazySet, compareAndSet and weakCompareAndSet.
        /// </summary>
        public abstract int get(java.lang.Object arg0);

        /// <summary>
        /// Virtual, so a subclass may replace the forwarding. args[0] is the object whose field is
        /// updated and args[1] is the new int. The int Java returns is the value before the swap.
        /// </summary>
        public virtual int getAndSet(java.lang.Object arg0, int arg1)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = getAndSet_mid1;
            AtomicIntegerFieldUpdater localRef_this = this;
            int ret;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        public abstract void set(java.lang.Object arg0, int arg1);

        /// <summary>
        /// Static, so the call passes null in place of a target. The Class and the field-name
        /// String go in as args[0] and args[1]. The returned reference is wrapped in
        /// AtomicIntegerFieldUpdaterJNIImpl so callers get a concrete type.
        /// </summary>
        public static AtomicIntegerFieldUpdater newUpdater(java.lang.Class arg0, java.lang.String arg1)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = newUpdater_mid3;
            global::java.util.concurrent.atomic.AtomicIntegerFieldUpdaterJNIImpl ret;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            ret = new global::java.util.concurrent.atomic.AtomicIntegerFieldUpdaterJNIImpl(localRef_mid0.CallObject(null, args));
            return ret;
        }

        public abstract void lazySet(java.lang.Object arg0, int arg1);

        /// <summary>
        /// getAndAdd returns the value before adding and addAndGet the value after. With the field
        /// at 5 and arg1 = 3, getAndAdd returns 5 and addAndGet would return 8; the field ends at 8
        /// in both cases.
        /// </summary>
        public virtual int getAndAdd(java.lang.Object arg0, int arg1)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = getAndAdd_mid5;
            AtomicIntegerFieldUpdater localRef_this = this;
            int ret;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        public virtual int addAndGet(java.lang.Object arg0, int arg1)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = addAndGet_mid6;
            AtomicIntegerFieldUpdater localRef_this = this;
            int ret;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        public abstract bool compareAndSet(java.lang.Object arg0, int arg1, int arg2);

        /// <summary>
        /// The decrement and increment pairs differ only in which value comes back. From 5,
        /// decrementAndGet returns 4 while getAndDecrement returns 5, and both leave the field at
        /// 4.
        /// </summary>
        public virtual int decrementAndGet(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = decrementAndGet_mid8;
            AtomicIntegerFieldUpdater localRef_this = this;
            int ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        public virtual int getAndDecrement(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = getAndDecrement_mid9;
            AtomicIntegerFieldUpdater localRef_this = this;
            int ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        public virtual int getAndIncrement(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = getAndIncrement_mid10;
            AtomicIntegerFieldUpdater localRef_this = this;
            int ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        public virtual int incrementAndGet(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = incrementAndGet_mid11;
            AtomicIntegerFieldUpdater localRef_this = this;
            int ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        public abstract bool weakCompareAndSet(java.lang.Object arg0, int arg1, int arg2);
    }
}
