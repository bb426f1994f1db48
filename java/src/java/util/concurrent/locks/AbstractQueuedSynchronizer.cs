/*
 * Declares the C# side of Java's AbstractQueuedSynchronizer as an abstract partial wrapper. Its
 * static constructor resolves the class handle and twenty-two method handles, which the forwarding
 * methods of this partial class then call. All partial declarations form one type, so the static
 * readonly handles may be assigned here, and the type initializer sets them before any wrapper
 * method runs. A sealed subclass supplies a concrete type for wrapping a Java object known only as
 * a synchronizer.
 */
using System;
using Caffeine.Logging;
using Caffeine.Jni;

namespace java.util.concurrent.locks
{
    public abstract partial class AbstractQueuedSynchronizer : AbstractOwnableSynchronizer, java.io.Serializable
    {
        /// <summary>
        /// Handle of the Java synchronizer class, also returned by JClass.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Only methods are resolved here; no constructor handle is looked up. Instances come from
        /// wrapping an existing JObject, or from a subclass passing its own constructor handle.
        /// </summary>
        static AbstractQueuedSynchronizer() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/locks/AbstractQueuedSynchronizer");
            acquireInterruptibly_mid0 = clazz.GetMethod("acquireInterruptibly", "(I)V");
            getQueueLength_mid1 = clazz.GetMethod("getQueueLength", "()I");
            getQueuedThreads_mid2 = clazz.GetMethod("getQueuedThreads", "()Ljava/util/Collection;");
            // These descriptors name the nested ConditionObject by its $ binary name, so the
            // argument passed must be a ConditionObject proxy.
            getWaitQueueLength_mid3 = clazz.GetMethod("getWaitQueueLength", "(Ljava/util/concurrent/locks/AbstractQueuedSynchronizer$ConditionObject;)I");
            getWaitingThreads_mid4 = clazz.GetMethod("getWaitingThreads", "(Ljava/util/concurrent/locks/AbstractQueuedSynchronizer$ConditionObject;)Ljava/util/Collection;");
            hasQueuedThreads_mid5 = clazz.GetMethod("hasQueuedThreads", "()Z");
            hasWaiters_mid6 = clazz.GetMethod("hasWaiters", "(Ljava/util/concurrent/locks/AbstractQueuedSynchronizer$ConditionObject;)Z");
            isQueued_mid7 = clazz.GetMethod("isQueued", "(Ljava/lang/Thread;)Z");
            release_mid8 = clazz.GetMethod("release", "(I)Z");
            tryAcquireNanos_mid9 = clazz.GetMethod("tryAcquireNanos", "(IJ)Z");
            acquire_mid10 = clazz.GetMethod("acquire", "(I)V");
            acquireShared_mid11 = clazz.GetMethod("acquireShared", "(I)V");
            acquireSharedInterruptibly_mid12 = clazz.GetMethod("acquireSharedInterruptibly", "(I)V");
            getExclusiveQueuedThreads_mid13 = clazz.GetMethod("getExclusiveQueuedThreads", "()Ljava/util/Collection;");
            getFirstQueuedThread_mid14 = clazz.GetMethod("getFirstQueuedThread", "()Ljava/lang/Thread;");
            getSharedQueuedThreads_mid15 = clazz.GetMethod("getSharedQueuedThreads", "()Ljava/util/Collection;");
            hasContended_mid16 = clazz.GetMethod("hasContended", "()Z");
            hasQueuedPredecessors_mid17 = clazz.GetMethod("hasQueuedPredecessors", "()Z");
            owns_mid18 = clazz.GetMethod("owns", "(Ljava/util/concurrent/locks/AbstractQueuedSynchronizer$ConditionObject;)Z");
            releaseShared_mid19 = clazz.GetMethod("releaseShared", "(I)Z");
            tryAcquireSharedNanos_mid20 = clazz.GetMethod("tryAcquireSharedNanos", "(IJ)Z");
            toString_mid21 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /**<summary>For internal use only.</summary>*/
        protected AbstractQueuedSynchronizer(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {}

        /**<summary>Constructor for wrapping a JObject into a JNI proxy class.</summary>*/
        public AbstractQueuedSynchronizer(Caffeine.Jni.JObject other)
            : base(other)
        {}

        /**<summary>Returns the class object for AbstractQueuedSynchronizer.</summary>*/
        public static new Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }
    }
}

namespace java.util.concurrent.locks
{
    /// <summary>
    /// A concrete sealed subclass that adds only the wrapping constructor, so a JObject can be
    /// wrapped as an AbstractQueuedSynchronizer even though the base type is abstract.
    /// </summary>
    public sealed class AbstractQueuedSynchronizerJNIImpl : AbstractQueuedSynchronizer
    {
        private static readonly Caffeine.Jni.JClass clazz;

        static AbstractQueuedSynchronizerJNIImpl() {
            // Resolves the same Java class name as the base, since the wrapped object is known
            // only to be some AbstractQueuedSynchronizer.
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/locks/AbstractQueuedSynchronizer");
        }

        /**<summary>Constructor for wrapping a JObject into a JNI proxy class.</summary>*/
        public AbstractQueuedSynchronizerJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {}
    }
}
