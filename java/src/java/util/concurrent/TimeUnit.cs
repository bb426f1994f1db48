/*
 * Exposes the Java TimeUnit enum and the ScheduledFuture interface to C# by forwarding each call
 * over JNI to the Java object a wrapper holds. Each class resolves its Java class and its method
 * IDs once, in its static constructor, from a class name and a JNI descriptor string, and every
 * later call reuses those IDs. TimeUnit is abstract, so references that come back from Java are
 * wrapped in the sealed TimeUnitJNIImpl. ScheduledFutureJNIImpl does the same job for scheduled
 * futures and takes TimeUnit wrappers wherever a delay or timeout needs a unit.
 */
using System;

namespace java.util.concurrent
{
    public abstract class TimeUnit : java.lang.Enum
    {
        /// <summary>
        /// Handle for the Java class; every method ID below is looked up from it.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod values_mid0;
        private static readonly Caffeine.Jni.JMethod valueOf_mid1;
        private static readonly Caffeine.Jni.JMethod sleep_mid2;
        private static readonly Caffeine.Jni.JMethod toNanos_mid3;
        private static readonly Caffeine.Jni.JMethod convert_mid4;
        private static readonly Caffeine.Jni.JMethod timedJoin_mid5;
        private static readonly Caffeine.Jni.JMethod timedWait_mid6;
        private static readonly Caffeine.Jni.JMethod toDays_mid7;
        private static readonly Caffeine.Jni.JMethod toHours_mid8;
        private static readonly Caffeine.Jni.JMethod toMicros_mid9;
        private static readonly Caffeine.Jni.JMethod toMillis_mid10;
        private static readonly Caffeine.Jni.JMethod toMinutes_mid11;
        private static readonly Caffeine.Jni.JMethod toSeconds_mid12;

        /// <summary>
        /// Runs once, before the first use of TimeUnit. Each descriptor gives argument and return
        /// types, so "(J)J" takes one long and returns a long. If any lookup here throws, C# wraps
        /// the error in a TypeInitializationException and the type stays unusable.
        /// </summary>
        static TimeUnit()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/TimeUnit");
            // values and valueOf are static in Java, so they are resolved with GetStaticMethod and
            // invoked below with a null target.
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/util/concurrent/TimeUnit;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/util/concurrent/TimeUnit;");
            sleep_mid2 = clazz.GetMethod("sleep", "(J)V");
            toNanos_mid3 = clazz.GetMethod("toNanos", "(J)J");
            convert_mid4 = clazz.GetMethod("convert", "(JLjava/util/concurrent/TimeUnit;)J");
            timedJoin_mid5 = clazz.GetMethod("timedJoin", "(Ljava/lang/Thread;J)V");
            timedWait_mid6 = clazz.GetMethod("timedWait", "(Ljava/lang/Object;J)V");
            toDays_mid7 = clazz.GetMethod("toDays", "(J)J");
            toHours_mid8 = clazz.GetMethod("toHours", "(J)J");
            toMicros_mid9 = clazz.GetMethod("toMicros", "(J)J");
            toMillis_mid10 = clazz.GetMethod("toMillis", "(J)J");
            toMinutes_mid11 = clazz.GetMethod("toMinutes", "(J)J");
            toSeconds_mid12 = clazz.GetMethod("toSeconds", "(J)J");
        }

        /// <summary>
        /// Hands a Java constructor ID and its arguments to the base, for subclasses that create
        /// the Java object through a constructor.
        /// </summary>
        protected TimeUnit(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps a Java reference obtained elsewhere, such as one returned from a call.
        /// </summary>
        public TimeUnit(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Calls the static values() and wraps the returned Java array. Its Elements are cast to
        /// TimeUnitJNIImpl[] and returned as TimeUnit[] through array covariance.
        /// </summary>
        public static TimeUnit[] values()
        {
            var tmp1 = new Caffeine.Jni.JObjectArray(values_mid0.CallObject(null));
            return (TimeUnitJNIImpl[])tmp1.Elements;
        }

        public static TimeUnit valueOf(java.lang.String arg0)
        {
            // TimeUnit is abstract, so the returned reference is wrapped in the concrete
            // TimeUnitJNIImpl.
            var tmp0 = new TimeUnitJNIImpl(valueOf_mid1.CallObject(null, (object)arg0));
            return tmp0;
        }

        public virtual void sleep(long arg0)
        {
            // The long is boxed to object for the variadic call. Java's sleep blocks the calling
            // thread for arg0 of this unit.
            sleep_mid2.CallVoid(this, (object)arg0);
        }

        public virtual long toNanos(long arg0)
        {
            var tmp0 = toNanos_mid3.CallLong(this, (object)arg0);
            return tmp0;
        }

        /// <summary>
        /// Converts arg0, measured in unit arg1, into this unit. For example, on a MILLISECONDS
        /// instance convert(2, SECONDS) returns 2000, and conversion to a coarser unit truncates,
        /// so 1500 ms becomes 1 s.
        /// </summary>
        public virtual long convert(long arg0, TimeUnit arg1)
        {
            var tmp0 = convert_mid4.CallLong(this, (object)arg0, (object)arg1);
            return tmp0;
        }

        /// <summary>
        /// Waits at most arg1 of this unit for the Java thread arg0 to finish.
        /// </summary>
        public virtual void timedJoin(java.lang.Thread arg0, long arg1)
        {
            timedJoin_mid5.CallVoid(this, (object)arg0, (object)arg1);
        }

        /// <summary>
        /// Timed wait on the monitor of arg0 for at most arg1 of this unit; as with Java's
        /// Object.wait, the caller must hold that monitor.
        /// </summary>
        public virtual void timedWait(java.lang.Object arg0, long arg1)
        {
            timedWait_mid6.CallVoid(this, (object)arg0, (object)arg1);
        }

        /// <summary>
        /// The toX methods convert arg0 from this unit into the named unit, truncating toward zero;
        /// for example, toMinutes(90) on SECONDS gives 1.
        /// </summary>
        public virtual long toDays(long arg0)
        {
            var tmp0 = toDays_mid7.CallLong(this, (object)arg0);
            return tmp0;
        }

        public virtual long toHours(long arg0)
        {
            var tmp0 = toHours_mid8.CallLong(this, (object)arg0);
            return tmp0;
        }

        public virtual long toMicros(long arg0)
        {
            var tmp0 = toMicros_mid9.CallLong(this, (object)arg0);
            return tmp0;
        }

        public virtual long toMillis(long arg0)
        {
            var tmp0 = toMillis_mid10.CallLong(this, (object)arg0);
            return tmp0;
        }

        public virtual long toMinutes(long arg0)
        {
            var tmp0 = toMinutes_mid11.CallLong(this, (object)arg0);
            return tmp0;
        }

        public virtual long toSeconds(long arg0)
        {
            var tmp0 = toSeconds_mid12.CallLong(this, (object)arg0);
            return tmp0;
        }
    }

    /// <summary>
    /// Sealed concrete wrapper, so that references returned by values and valueOf can be
    /// instantiated although TimeUnit is abstract; it adds only the wrapping constructor.
    /// </summary>
    public sealed class TimeUnitJNIImpl : TimeUnit
    {
        private static readonly Caffeine.Jni.JClass clazz;

        static TimeUnitJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/TimeUnit");
        }

        public TimeUnitJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }
    }

    /// <summary>
    /// Wraps a Java ScheduledFuture; every interface it lists is satisfied by forwarding each
    /// member to the Java object.
    /// </summary>
    public sealed class ScheduledFutureJNIImpl : java.lang.Object, ScheduledFuture, Delayed, java.lang.Comparable, Future
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getDelay_mid0;
        private static readonly Caffeine.Jni.JMethod compareTo_mid1;
        private static readonly Caffeine.Jni.JMethod get_mid2;
        private static readonly Caffeine.Jni.JMethod get_mid3;
        private static readonly Caffeine.Jni.JMethod cancel_mid4;
        private static readonly Caffeine.Jni.JMethod isDone_mid5;
        private static readonly Caffeine.Jni.JMethod isCancelled_mid6;

        static ScheduledFutureJNIImpl()
        {
            // Looked up on the ScheduledFuture interface, so the method IDs apply to whichever
            // Java class implements the wrapped object.
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/ScheduledFuture");
            getDelay_mid0 = clazz.GetMethod("getDelay", "(Ljava/util/concurrent/TimeUnit;)J");
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            // The two get overloads share a name and are told apart only by their descriptors: one
            // takes a timeout and a unit, the other takes nothing.
            get_mid2 = clazz.GetMethod("get", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
            get_mid3 = clazz.GetMethod("get", "()Ljava/lang/Object;");
            cancel_mid4 = clazz.GetMethod("cancel", "(Z)Z");
            isDone_mid5 = clazz.GetMethod("isDone", "()Z");
            isCancelled_mid6 = clazz.GetMethod("isCancelled", "()Z");
        }

        public ScheduledFutureJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Returns the remaining delay, expressed in unit arg0.
        /// </summary>
        public long getDelay(TimeUnit arg0)
        {
            var tmp0 = getDelay_mid0.CallLong(this, (object)arg0);
            return tmp0;
        }

        public int compareTo(java.lang.Object arg0)
        {
            var tmp0 = compareTo_mid1.CallInt(this, (object)arg0);
            return tmp0;
        }

        /// <summary>
        /// Waits up to arg0 of unit arg1 for the result and wraps it as a plain java.lang.Object.
        /// </summary>
        public java.lang.Object get(long arg0, TimeUnit arg1)
        {
            var tmp0 = new java.lang.Object(get_mid2.CallObject(this, (object)arg0, (object)arg1));
            return tmp0;
        }

        public java.lang.Object get()
        {
            var tmp0 = new java.lang.Object(get_mid3.CallObject(this));
            return tmp0;
        }

        /// <summary>
        /// arg0 says whether a running task may be interrupted; the Java boolean result is returned
        /// unchanged.
        /// </summary>
        public bool cancel(bool arg0)
        {
            var tmp0 = cancel_mid4.CallBoolean(this, (object)arg0);
            return tmp0;
        }

        public bool isDone()
        {
            var tmp0 = isDone_mid5.CallBoolean(this);
            return tmp0;
        }

        public bool isCancelled()
        {
            var tmp0 = isCancelled_mid6.CallBoolean(this);
            return tmp0;
        }
    }
}
