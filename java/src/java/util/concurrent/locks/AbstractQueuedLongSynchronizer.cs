/*
 * Forwards calls over JNI to a Java AbstractQueuedLongSynchronizer, the queued-lock base whose
 * state is a 64-bit long, and to its nested ConditionObject. Static constructors resolve the class
 * and every method ID once; after that, each method boxes its arguments and calls the matching ID
 * on the wrapped Java object. Thread collections come back wrapped in CollectionJNIImpl and a
 * single thread in a Thread wrapper. ConditionObject arguments pass straight through to the
 * methods that query that condition's waiters. AbstractQueuedLongSynchronizerJNIImpl is the
 * concrete wrapper for references of the abstract type.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using System;

namespace java.util.concurrent.locks
{
    public abstract class AbstractQueuedLongSynchronizer : AbstractOwnableSynchronizer, java.io.Serializable
    {
        /// <summary>
        /// Class handle for AbstractQueuedLongSynchronizer; method IDs resolved against it also
        /// dispatch correctly on Java subclasses.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod acquireInterruptibly_mid0;
        private static readonly Caffeine.Jni.JMethod getQueueLength_mid1;
        private static readonly Caffeine.Jni.JMethod getQueuedThreads_mid2;
        private static readonly Caffeine.Jni.JMethod getWaitQueueLength_mid3;
        private static readonly Caffeine.Jni.JMethod getWaitingThreads_mid4;
        private static readonly Caffeine.Jni.JMethod hasQueuedThreads_mid5;
        private static readonly Caffeine.Jni.JMethod hasWaiters_mid6;
        private static readonly Caffeine.Jni.JMethod isQueued_mid7;
        private static readonly Caffeine.Jni.JMethod release_mid8;
        private static readonly Caffeine.Jni.JMethod tryAcquireNanos_mid9;
        private static readonly Caffeine.Jni.JMethod acquire_mid10;
        private static readonly Caffeine.Jni.JMethod acquireShared_mid11;
        private static readonly Caffeine.Jni.JMethod acquireSharedInterruptibly_mid12;
        private static readonly Caffeine.Jni.JMethod getExclusiveQueuedThreads_mid13;
        private static readonly Caffeine.Jni.JMethod getFirstQueuedThread_mid14;
        private static readonly Caffeine.Jni.JMethod getSharedQueuedThreads_mid15;
        private static readonly Caffeine.Jni.JMethod hasContended_mid16;
        private static readonly Caffeine.Jni.JMethod hasQueuedPredecessors_mid17;
        private static readonly Caffeine.Jni.JMethod owns_mid18;
        private static readonly Caffeine.Jni.JMethod releaseShared_mid19;
        private static readonly Caffeine.Jni.JMethod tryAcquireSharedNanos_mid20;
        private static readonly Caffeine.Jni.JMethod toString_mid21;

        /// <summary>
        /// Runs once, before the first use. Descriptors name the nested class with '$', the JNI
        /// form for a member class, as in AbstractQueuedLongSynchronizer$ConditionObject.
        /// </summary>
        static AbstractQueuedLongSynchronizer()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/locks/AbstractQueuedLongSynchronizer");
            // The acquire and release methods take a long to match the 64-bit state; "(J)V" means
            // one long argument and no result.
            acquireInterruptibly_mid0 = clazz.GetMethod("acquireInterruptibly", "(J)V");
            getQueueLength_mid1 = clazz.GetMethod("getQueueLength", "()I");
            getQueuedThreads_mid2 = clazz.GetMethod("getQueuedThreads", "()Ljava/util/Collection;");
            getWaitQueueLength_mid3 = clazz.GetMethod("getWaitQueueLength", "(Ljava/util/concurrent/locks/AbstractQueuedLongSynchronizer$ConditionObject;)I");
            getWaitingThreads_mid4 = clazz.GetMethod("getWaitingThreads", "(Ljava/util/concurrent/locks/AbstractQueuedLongSynchronizer$ConditionObject;)Ljava/util/Collection;");
            hasQueuedThreads_mid5 = clazz.GetMethod("hasQueuedThreads", "()Z");
            hasWaiters_mid6 = clazz.GetMethod("hasWaiters", "(Ljava/util/concurrent/locks/AbstractQueuedLongSynchronizer$ConditionObject;)Z");
            isQueued_mid7 = clazz.GetMethod("isQueued", "(Ljava/lang/Thread;)Z");
            release_mid8 = clazz.GetMethod("release", "(J)Z");
            // "(JJ)Z": the first long is the acquire argument, the second is the timeout in
            // nanoseconds, and the boolean says whether the acquire succeeded.
            tryAcquireNanos_mid9 = clazz.GetMethod("tryAcquireNanos", "(JJ)Z");
            acquire_mid10 = clazz.GetMethod("acquire", "(J)V");
            acquireShared_mid11 = clazz.GetMethod("acquireShared", "(J)V");
            acquireSharedInterruptibly_mid12 = clazz.GetMethod("acquireSharedInterruptibly", "(J)V");
            getExclusiveQueuedThreads_mid13 = clazz.GetMethod("getExclusiveQueuedThreads", "()Ljava/util/Collection;");
            getFirstQueuedThread_mid14 = clazz.GetMethod("getFirstQueuedThread", "()Ljava/lang/Thread;");
            getSharedQueuedThreads_mid15 = clazz.GetMethod("getSharedQueuedThreads", "()Ljava/util/Collection;");
            hasContended_mid16 = clazz.GetMethod("hasContended", "()Z");
            hasQueuedPredecessors_mid17 = clazz.GetMethod("hasQueuedPredecessors", "()Z");
            owns_mid18 = clazz.GetMethod("owns", "(Ljava/util/concurrent/locks/AbstractQueuedLongSynchronizer$ConditionObject;)Z");
            releaseShared_mid19 = clazz.GetMethod("releaseShared", "(J)Z");
            tryAcquireSharedNanos_mid20 = clazz.GetMethod("tryAcquireSharedNanos", "(JJ)Z");
            toString_mid21 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// Hands a constructor ID and its arguments to the base, for subclasses that create the
        /// Java object through a constructor.
        /// </summary>
        protected AbstractQueuedLongSynchronizer(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an existing Java reference.
        /// </summary>
        public AbstractQueuedLongSynchronizer(Caffeine.Jni.JObject other) : base(other)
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
        /// Exclusive acquire that, unlike acquire, gives up if the thread is interrupted.
        /// </summary>
        public void acquireInterruptibly(long arg0)
        {
            acquireInterruptibly_mid0.CallVoid(this, (object)arg0);
        }

        /// <summary>
        /// A count of queued threads at the moment of the call; it can change as soon as threads
        /// join or leave.
        /// </summary>
        public int getQueueLength()
        {
            int tmp0 = getQueueLength_mid1.CallInt(this);
            return tmp0;
        }

        /// <summary>
        /// Wraps the returned Java collection in CollectionJNIImpl, as the other
        /// collection-returning methods here do.
        /// </summary>
        public java.util.Collection getQueuedThreads()
        {
            var tmp0 = new CollectionJNIImpl(getQueuedThreads_mid2.CallObject(this));
            return tmp0;
        }

        /// <summary>
        /// In Java, arg0 must be a condition created by this synchronizer, and the caller must hold
        /// it exclusively; getWaitingThreads and hasWaiters have the same requirement, and owns
        /// checks the first part.
        /// </summary>
        public int getWaitQueueLength(AbstractQueuedLongSynchronizer.ConditionObject arg0)
        {
            int tmp0 = getWaitQueueLength_mid3.CallInt(this, (object)arg0);
            return tmp0;
        }

        public java.util.Collection getWaitingThreads(AbstractQueuedLongSynchronizer.ConditionObject arg0)
        {
            var tmp0 = new CollectionJNIImpl(getWaitingThreads_mid4.CallObject(this, (object)arg0));
            return tmp0;
        }

        public bool hasQueuedThreads()
        {
            bool tmp0 = hasQueuedThreads_mid5.CallBoolean(this);
            return tmp0;
        }

        public bool hasWaiters(AbstractQueuedLongSynchronizer.ConditionObject arg0)
        {
            bool tmp0 = hasWaiters_mid6.CallBoolean(this, (object)arg0);
            return tmp0;
        }

        /// <summary>
        /// True if the Java thread arg0 is currently in this synchronizer's queue.
        /// </summary>
        public bool isQueued(java.lang.Thread arg0)
        {
            bool tmp0 = isQueued_mid7.CallBoolean(this, (object)arg0);
            return tmp0;
        }

        /// <summary>
        /// Exclusive release; the Java boolean is returned unchanged.
        /// </summary>
        public bool release(long arg0)
        {
            bool tmp0 = release_mid8.CallBoolean(this, (object)arg0);
            return tmp0;
        }

        public bool tryAcquireNanos(long arg0, long arg1)
        {
            bool tmp0 = tryAcquireNanos_mid9.CallBoolean(this, (object)arg0, (object)arg1);
            return tmp0;
        }

        /// <summary>
        /// Exclusive acquire that keeps waiting through interrupts, unlike acquireInterruptibly.
        /// </summary>
        public void acquire(long arg0)
        {
            acquire_mid10.CallVoid(this, (object)arg0);
        }

        /// <summary>
        /// Shared-mode acquire, which lets several threads hold the synchronizer at once when the
        /// subclass allows it.
        /// </summary>
        public void acquireShared(long arg0)
        {
            acquireShared_mid11.CallVoid(this, (object)arg0);
        }

        public void acquireSharedInterruptibly(long arg0)
        {
            acquireSharedInterruptibly_mid12.CallVoid(this, (object)arg0);
        }

        /// <summary>
        /// Lists only the threads waiting in exclusive mode; getSharedQueuedThreads lists the
        /// shared-mode ones, and together the two cover getQueuedThreads.
        /// </summary>
        public java.util.Collection getExclusiveQueuedThreads()
        {
            var tmp0 = new CollectionJNIImpl(getExclusiveQueuedThreads_mid13.CallObject(this));
            return tmp0;
        }

        /// <summary>
        /// The Java result may be null when nothing is queued, and then so is this one; any
        /// other result is wrapped in a Thread wrapper.
        /// </summary>
        public java.lang.Thread getFirstQueuedThread()
        {
            var ref0 = getFirstQueuedThread_mid14.CallObject(this);
            var tmp0 = ref0 == null ? null : new java.lang.Thread(ref0);
            return tmp0;
        }

        public java.util.Collection getSharedQueuedThreads()
        {
            var tmp0 = new CollectionJNIImpl(getSharedQueuedThreads_mid15.CallObject(this));
            return tmp0;
        }

        /// <summary>
        /// True once any thread has ever had to queue, not only while threads are waiting now.
        /// </summary>
        public bool hasContended()
        {
            bool tmp0 = hasContended_mid16.CallBoolean(this);
            return tmp0;
        }

        /// <summary>
        /// Lets a fair subclass check, before it acquires, whether another thread is queued ahead
        /// of the caller.
        /// </summary>
        public bool hasQueuedPredecessors()
        {
            bool tmp0 = hasQueuedPredecessors_mid17.CallBoolean(this);
            return tmp0;
        }

        public bool owns(AbstractQueuedLongSynchronizer.ConditionObject arg0)
        {
            bool tmp0 = owns_mid18.CallBoolean(this, (object)arg0);
            return tmp0;
        }

        /// <summary>
        /// Shared-mode counterpart of release.
        /// </summary>
        public bool releaseShared(long arg0)
        {
            bool tmp0 = releaseShared_mid19.CallBoolean(this, (object)arg0);
            return tmp0;
        }

        /// <summary>
        /// Shared-mode counterpart of tryAcquireNanos: the acquire argument comes first, then the
        /// timeout in nanoseconds.
        /// </summary>
        public bool tryAcquireSharedNanos(long arg0, long arg1)
        {
            bool tmp0 = tryAcquireSharedNanos_mid20.CallBoolean(this, (object)arg0, (object)arg1);
            return tmp0;
        }

        /// <summary>
        /// Overrides the inherited toString so the text comes from the Java object; the result is
        /// wrapped in java.lang.String.
        /// </summary>
        public override java.lang.String toString()
        {
            var tmp0 = new java.lang.String(toString_mid21.CallObject(this));
            return tmp0;
        }

        /// <summary>
        /// Wrapper for the Java condition queue tied to one synchronizer: threads wait on it
        /// through the await methods and are woken by signal or signalAll.
        /// </summary>
        public class ConditionObject : java.lang.Object, java.util.concurrent.locks.Condition, java.io.Serializable
        {
            private static readonly Caffeine.Jni.JClass clazz;
            private static readonly JConstructor ctor0;
            private static readonly JMethod await_mid0;
            private static readonly JMethod await_mid1;
            private static readonly JMethod signal_mid2;
            private static readonly JMethod signalAll_mid3;
            private static readonly JMethod awaitNanos_mid4;
            private static readonly JMethod awaitUninterruptibly_mid5;
            private static readonly JMethod awaitUntil_mid6;

            static ConditionObject()
            {
                clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/locks/AbstractQueuedLongSynchronizer$ConditionObject");
                // The constructor descriptor takes the owning synchronizer, matching the public
                // constructor below.
                ctor0 = clazz.GetConstructor("(Ljava/util/concurrent/locks/AbstractQueuedLongSynchronizer;)V");
                // The two await overloads differ only by descriptor: a timed one that returns a
                // boolean and an untimed one with no result.
                await_mid0 = clazz.GetMethod("await", "(JLjava/util/concurrent/TimeUnit;)Z");
                await_mid1 = clazz.GetMethod("await", "()V");
                signal_mid2 = clazz.GetMethod("signal", "()V");
                signalAll_mid3 = clazz.GetMethod("signalAll", "()V");
                awaitNanos_mid4 = clazz.GetMethod("awaitNanos", "(J)J");
                awaitUninterruptibly_mid5 = clazz.GetMethod("awaitUninterruptibly", "()V");
                awaitUntil_mid6 = clazz.GetMethod("awaitUntil", "(Ljava/util/Date;)Z");
            }

            /// <summary>
            /// Creates a new Java ConditionObject bound to arg0 by passing the constructor ID and
            /// arg0 to the base.
            /// </summary>
            public ConditionObject(AbstractQueuedLongSynchronizer arg0) : base(ctor0, arg0)
            {
            }

            protected ConditionObject(JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }

            public ConditionObject(JObject other) : base(other)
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
            /// Waits at most arg0 of unit arg1; false means the time ran out before a signal
            /// arrived.
            /// </summary>
            public bool await(long arg0, TimeUnit arg1)
            {
                bool tmp0 = await_mid0.CallBoolean(this, (object)arg0, (object)arg1);
                return tmp0;
            }

            public void await()
            {
                await_mid1.CallVoid(this);
            }

            /// <summary>
            /// Wakes one waiting thread, and signalAll wakes every one; in Java, the caller must
            /// hold the synchronizer exclusively.
            /// </summary>
            public void signal()
            {
                signal_mid2.CallVoid(this);
            }

            public void signalAll()
            {
                signalAll_mid3.CallVoid(this);
            }

            /// <summary>
            /// Returns the nanoseconds left of arg0, and zero or less means the wait timed out; for
            /// example, awaitNanos(1000000) woken after about 400000 ns returns about 600000.
            /// </summary>
            public long awaitNanos(long arg0)
            {
                long tmp0 = awaitNanos_mid4.CallLong(this, (object)arg0);
                return tmp0;
            }

            /// <summary>
            /// Waits for a signal and keeps waiting if the thread is interrupted.
            /// </summary>
            public void awaitUninterruptibly()
            {
                awaitUninterruptibly_mid5.CallVoid(this);
            }

            /// <summary>
            /// Waits until the absolute deadline arg0; false means the deadline passed first.
            /// </summary>
            public bool awaitUntil(Date arg0)
            {
                bool tmp0 = awaitUntil_mid6.CallBoolean(this, (object)arg0);
                return tmp0;
            }
        }
    }

    /// <summary>
    /// Sealed concrete wrapper so that references of the abstract synchronizer type can be
    /// instantiated; it adds only the wrapping constructor.
    /// </summary>
    public sealed class AbstractQueuedLongSynchronizerJNIImpl : AbstractQueuedLongSynchronizer
    {
        private static readonly Caffeine.Jni.JClass clazz;

        static AbstractQueuedLongSynchronizerJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/locks/AbstractQueuedLongSynchronizer");
        }

        public AbstractQueuedLongSynchronizerJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }
    }
}
