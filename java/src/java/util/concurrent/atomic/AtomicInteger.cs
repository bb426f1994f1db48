/*
 * Exposes Java's AtomicInteger to C#, so the int value lives in the Java heap. Every read or
 * update is a call into Java through a method handle looked up once in the static constructor.
 * Atomicity therefore comes from the Java object, not from this wrapper. Each instance member
 * passes this as the call target, and ints cross unchanged, so results follow Java's 32-bit
 * two's-complement arithmetic.
 */
using System;
using Caffeine;
using Caffeine.Jni;
using Caffeine.JniInternal;
using Caffeine.Mono.Internal;
using NativeArgs = Caffeine.JniInternal.NativeInvocationArguments;

namespace java.util.concurrent.atomic {
    public class AtomicInteger : global::java.lang.Number, global::java.io.Serializable {
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        protected AtomicInteger(JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public AtomicInteger(JObject other) : base(other) {}

        /// <summary>
        /// The descriptors tell the two constructors apart: (I)V takes an initial value, and ()V
        /// starts at zero.
        /// </summary>
        static AtomicInteger() {
            clazz = JClass.ForName("java/util/concurrent/atomic/AtomicInteger");

            ctor0 = clazz.GetConstructor(@"(I)V");
            ctor1 = clazz.GetConstructor(@"()V");
            get_mid0 = clazz.GetMethod(@"get", @"()I");
            getAndSet_mid1 = clazz.GetMethod(@"getAndSet", @"(I)I");
            set_mid2 = clazz.GetMethod(@"set", @"(I)V");
            lazySet_mid3 = clazz.GetMethod(@"lazySet", @"(I)V");
            getAndAdd_mid4 = clazz.GetMethod(@"getAndAdd", @"(I)I");
            addAndGet_mid5 = clazz.GetMethod(@"addAndGet", @"(I)I");
            compareAndSet_mid6 = clazz.GetMethod(@"compareAndSet", @"(II)Z");
            decrementAndGet_mid7 = clazz.GetMethod(@"decrementAndGet", @"()I");
            getAndDecrement_mid8 = clazz.GetMethod(@"getAndDecrement", @"()I");
            getAndIncrement_mid9 = clazz.GetMethod(@"getAndIncrement", @"()I");
            incrementAndGet_mid10 = clazz.GetMethod(@"incrementAndGet", @"()I");
            weakCompareAndSet_mid11 = clazz.GetMethod(@"weakCompareAndSet", @"(II)Z");
            toString_mid12 = clazz.GetMethod(@"toString", @"()Ljava/lang/String;");
            intValue_mid13 = clazz.GetMethod(@"intValue", @"()I");
            longValue_mid14 = clazz.GetMethod(@"longValue", @"()J");
            floatValue_mid15 = clazz.GetMethod(@"floatValue", @"()F");
            doubleValue_mid16 = clazz.GetMethod(@"doubleValue", @"()D");

        }

        public static JClass JClass => clazz;

        /// <summary>
        /// Boxed so that the initial value is passed as one constructor argument.
        /// </summary>
        public AtomicInteger(int arg0) : base(ctor0, (object)arg0) {}
        
        private static readonly JConstructor ctor0;
        public AtomicInteger() : base(ctor1) {}
        
        private static readonly JConstructor ctor1;
        
        private static readonly JMethod get_mid0;
        public int @get()
            => get_mid0.CallInt(this);

        private static readonly JMethod getAndSet_mid1;
        /// <summary>
        /// Stores arg0 and returns the value it replaced. For example, with 4 stored, getAndSet(9)
        /// returns 4 and leaves 9.
        /// </summary>
        public int getAndSet(int arg0)
            => getAndSet_mid1.CallInt(this, arg0);

        private static readonly JMethod set_mid2;
        public void @set(int arg0)
            => set_mid2.CallVoid(this, arg0);

        private static readonly JMethod lazySet_mid3;
        public void lazySet(int arg0)
            => lazySet_mid3.CallVoid(this, arg0);

        private static readonly JMethod getAndAdd_mid4;
        /// <summary>
        /// Returns the value from before the addition: with 5 stored, getAndAdd(3) returns 5 and
        /// leaves 8. addAndGet(3) from the same start would return 8.
        /// </summary>
        public int getAndAdd(int arg0)
            => getAndAdd_mid4.CallInt(this, arg0);

        private static readonly JMethod addAndGet_mid5;
        public int addAndGet(int arg0)
            => addAndGet_mid5.CallInt(this, arg0);

        private static readonly JMethod compareAndSet_mid6;
        /// <summary>
        /// Writes arg1 only when the current value equals arg0, and returns whether it wrote. With
        /// 7 stored, compareAndSet(7, 10) returns true. compareAndSet(6, 10) returns false and
        /// leaves 7.
        /// </summary>
        public bool compareAndSet(int arg0, int arg1)
            => compareAndSet_mid6.CallBoolean(this, arg0, arg1);

        private static readonly JMethod decrementAndGet_mid7;
        public int decrementAndGet()
            => decrementAndGet_mid7.CallInt(this);

        private static readonly JMethod getAndDecrement_mid8;
        public int getAndDecrement()
            => getAndDecrement_mid8.CallInt(this);

        private static readonly JMethod getAndIncrement_mid9;
        public int getAndIncrement()
            => getAndIncrement_mid9.CallInt(this);

        private static readonly JMethod incrementAndGet_mid10;
        /// <summary>
        /// Addition wraps on overflow: with int.MaxValue stored, this returns int.MinValue.
        /// </summary>
        public int incrementAndGet()
            => incrementAndGet_mid10.CallInt(this);

        private static readonly JMethod weakCompareAndSet_mid11;
        /// <summary>
        /// Takes the same arguments as compareAndSet, but the Java method may fail spuriously. A
        /// false result therefore does not prove that the value differed from arg0.
        /// </summary>
        public bool weakCompareAndSet(int arg0, int arg1)
            => weakCompareAndSet_mid11.CallBoolean(this, arg0, arg1);

        private static readonly JMethod toString_mid12;
        public override global::java.lang.String toString()
            => new global::java.lang.String(toString_mid12.CallObject(this));

        private static readonly JMethod intValue_mid13;
        public override int intValue()
            => intValue_mid13.CallInt(this);

        private static readonly JMethod longValue_mid14;
        /// <summary>
        /// The Java side widens the stored int to a long.
        /// </summary>
        public override long longValue()
            => longValue_mid14.CallLong(this);

        private static readonly JMethod floatValue_mid15;
        public override float floatValue()
            => floatValue_mid15.CallFloat(this);

        private static readonly JMethod doubleValue_mid16;
        public override double doubleValue()
            => doubleValue_mid16.CallDouble(this);

    }
}
