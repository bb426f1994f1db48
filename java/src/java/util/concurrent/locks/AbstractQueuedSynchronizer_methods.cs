/*
 * Forwards each public AbstractQueuedSynchronizer operation to the Java object through the handles
 * that the type initializer resolves. Primitive results come back unchanged. Collections of
 * threads are wrapped as CollectionJNIImpl, a single thread as java.lang.Thread, and the toString
 * text as java.lang.String. The int passed to the acquire and release forms goes unchanged to
 * Java, which hands it to the subclass's try methods, and the long in the timed forms is a timeout
 * in nanoseconds. Methods that take a ConditionObject ask Java about that condition's wait queue.
 */
using System;
using Caffeine.Logging;
using Caffeine.Jni;

namespace java.util.concurrent.locks
{
    public partial class AbstractQueuedSynchronizer
    {
        // MethodInfos
        private static readonly Caffeine.Jni.JMethod acquireInterruptibly_mid0;
        /// <summary>
        /// Assigned by the type's static constructor, which runs before any method below can use
        /// them.
        /// </summary>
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

        // Methods
        /**<summary>Calls AbstractQueuedSynchronizer.acquireInterruptibly.</summary>*/
        public void acquireInterruptibly(int arg0)
        {
            // Blocks until the exclusive acquire succeeds, but unlike acquire it gives up when the
            // calling Java thread is interrupted.
            acquireInterruptibly_mid0.CallVoid(this, new object[] { arg0 });
        }

        /**<summary>Calls AbstractQueuedSynchronizer.getQueueLength.</summary>*/
        public int getQueueLength()
        {
            // Java's count is only an estimate, since threads can join or leave the queue while it
            // is being counted.
            int __ret = getQueueLength_mid1.CallInt(this, new object[] {  });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.getQueuedThreads.</summary>*/
        public Collection getQueuedThreads()
        {
            // Java builds this collection at call time; it is wrapped as CollectionJNIImpl and
            // returned as Collection.
            Collection __ret = new CollectionJNIImpl(getQueuedThreads_mid2.CallObject(this, new object[] {  }));
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.getWaitQueueLength.</summary>*/
        public int getWaitQueueLength(AbstractQueuedSynchronizer.ConditionObject arg0)
        {
            // arg0 must be a condition created by this synchronizer, and Java also requires the
            // synchronizer to be held exclusively; otherwise the Java call fails.
            int __ret = getWaitQueueLength_mid3.CallInt(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.getWaitingThreads.</summary>*/
        public Collection getWaitingThreads(AbstractQueuedSynchronizer.ConditionObject arg0)
        {
            Collection __ret = new CollectionJNIImpl(getWaitingThreads_mid4.CallObject(this, new object[] { arg0 }));
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.hasQueuedThreads.</summary>*/
        public bool hasQueuedThreads()
        {
            bool __ret = hasQueuedThreads_mid5.CallBoolean(this, new object[] {  });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.hasWaiters.</summary>*/
        public bool hasWaiters(AbstractQueuedSynchronizer.ConditionObject arg0)
        {
            bool __ret = hasWaiters_mid6.CallBoolean(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.isQueued.</summary>*/
        public bool isQueued(java.lang.Thread arg0)
        {
            // True only if the thread arg0 is currently in this synchronizer's queue.
            bool __ret = isQueued_mid7.CallBoolean(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.release.</summary>*/
        public bool release(int arg0)
        {
            // Returns what the subclass's tryRelease reported; when that is true, Java unblocks a
            // queued thread.
            bool __ret = release_mid8.CallBoolean(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.tryAcquireNanos.</summary>*/
        public bool tryAcquireNanos(int arg0, long arg1)
        {
            // arg1 is the timeout in nanoseconds. The result is false if the time ran out before
            // acquisition and true otherwise, so with arg1 of 0 the call only tries once and does
            // not wait.
            bool __ret = tryAcquireNanos_mid9.CallBoolean(this, new object[] { arg0, arg1 });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.acquire.</summary>*/
        public void acquire(int arg0)
        {
            // Blocks until the exclusive acquire succeeds; an interrupt during the wait does not
            // make the call fail.
            acquire_mid10.CallVoid(this, new object[] { arg0 });
        }

        /**<summary>Calls AbstractQueuedSynchronizer.acquireShared.</summary>*/
        public void acquireShared(int arg0)
        {
            // Shared-mode form of acquire, in which several threads may hold the synchronizer at
            // once if the subclass allows it.
            acquireShared_mid11.CallVoid(this, new object[] { arg0 });
        }

        /**<summary>Calls AbstractQueuedSynchronizer.acquireSharedInterruptibly.</summary>*/
        public void acquireSharedInterruptibly(int arg0)
        {
            acquireSharedInterruptibly_mid12.CallVoid(this, new object[] { arg0 });
        }

        /**<summary>Calls AbstractQueuedSynchronizer.getExclusiveQueuedThreads.</summary>*/
        public Collection getExclusiveQueuedThreads()
        {
            Collection __ret = new CollectionJNIImpl(getExclusiveQueuedThreads_mid13.CallObject(this, new object[] {  }));
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.getFirstQueuedThread.</summary>*/
        public java.lang.Thread getFirstQueuedThread() {
            // A Java null is mapped to a C# null; any other reference is wrapped directly.
            var __obj = getFirstQueuedThread_mid14.CallObject(this, new object[] {  });
            if (__obj == null)
            {
                return null;
            }
            java.lang.Thread __ret = new java.lang.Thread(__obj);
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.getSharedQueuedThreads.</summary>*/
        public Collection getSharedQueuedThreads()
        {
            Collection __ret = new CollectionJNIImpl(getSharedQueuedThreads_mid15.CallObject(this, new object[] {  }));
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.hasContended.</summary>*/
        public bool hasContended()
        {
            // True once any thread has ever had to queue, even if the queue is empty now.
            bool __ret = hasContended_mid16.CallBoolean(this, new object[] {  });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.hasQueuedPredecessors.</summary>*/
        public bool hasQueuedPredecessors()
        {
            // False when the queue is empty or the calling thread is at its head; true when
            // another thread is queued ahead of it.
            bool __ret = hasQueuedPredecessors_mid17.CallBoolean(this, new object[] {  });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.owns.</summary>*/
        public bool owns(AbstractQueuedSynchronizer.ConditionObject arg0)
        {
            // True only if arg0 was created by this synchronizer, which is the kind of condition
            // getWaitQueueLength, getWaitingThreads and hasWaiters require.
            bool __ret = owns_mid18.CallBoolean(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.releaseShared.</summary>*/
        public bool releaseShared(int arg0)
        {
            // Returns what the subclass's tryReleaseShared reported; true lets Java wake waiting
            // shared acquirers.
            bool __ret = releaseShared_mid19.CallBoolean(this, new object[] { arg0 });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.tryAcquireSharedNanos.</summary>*/
        public bool tryAcquireSharedNanos(int arg0, long arg1)
        {
            // Shared-mode form of tryAcquireNanos, with the same timeout rules.
            bool __ret = tryAcquireSharedNanos_mid20.CallBoolean(this, new object[] { arg0, arg1 });
            return __ret;
        }

        /**<summary>Calls AbstractQueuedSynchronizer.toString.</summary>*/
        public override java.lang.String toString()
        {
            // Java's text includes the synchronizer state and whether its queue is empty.
            java.lang.String __ret = new java.lang.String(toString_mid21.CallObject(this, new object[] {  }));
            return __ret;
        }
    }
}
