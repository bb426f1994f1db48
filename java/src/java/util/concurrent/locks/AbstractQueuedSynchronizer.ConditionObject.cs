/*
 * Gives C# code a JNI proxy for the Java condition object nested in AbstractQueuedSynchronizer;
 * threads that hold such a synchronizer wait on it and are woken through it. The static
 * constructor resolves the nested class by its JVM binary name, along with one constructor and
 * seven methods. Each method forwards its arguments in descriptor order to the wrapped Java object
 * and returns the Java result directly. The class implements Condition, so it can be passed
 * wherever that interface is expected.
 */
using System;
using Caffeine.Logging;
using Caffeine.Jni;

namespace java.util.concurrent.locks
{
    public partial class AbstractQueuedSynchronizer
    {
        public class ConditionObject : java.lang.Object, Condition, java.io.Serializable
        {
            private static readonly Caffeine.Jni.JClass clazz;
            private static readonly Caffeine.Jni.JConstructor ctor0;
            private static readonly Caffeine.Jni.JMethod await_mid0;
            private static readonly Caffeine.Jni.JMethod await_mid1;
            private static readonly Caffeine.Jni.JMethod signal_mid2;
            private static readonly Caffeine.Jni.JMethod signalAll_mid3;
            private static readonly Caffeine.Jni.JMethod awaitNanos_mid4;
            private static readonly Caffeine.Jni.JMethod awaitUninterruptibly_mid5;
            private static readonly Caffeine.Jni.JMethod awaitUntil_mid6;

            static ConditionObject() {
                // The $ joins the outer and nested class in the JVM binary name. The constructor
                // descriptor takes the enclosing AbstractQueuedSynchronizer because a non-static
                // Java inner class receives its outer instance as its first constructor argument.
                clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/locks/AbstractQueuedSynchronizer$ConditionObject");
                ctor0 = clazz.GetConstructor("(Ljava/util/concurrent/locks/AbstractQueuedSynchronizer;)V");
                await_mid0 = clazz.GetMethod("await", "(JLjava/util/concurrent/TimeUnit;)Z");
                await_mid1 = clazz.GetMethod("await", "()V");
                signal_mid2 = clazz.GetMethod("signal", "()V");
                signalAll_mid3 = clazz.GetMethod("signalAll", "()V");
                awaitNanos_mid4 = clazz.GetMethod("awaitNanos", "(J)J");
                awaitUninterruptibly_mid5 = clazz.GetMethod("awaitUninterruptibly", "()V");
                awaitUntil_mid6 = clazz.GetMethod("awaitUntil", "(Ljava/util/Date;)Z");
            }

            /// <summary>
            /// arg0 becomes the synchronizer that the new condition is bound to.
            /// </summary>
            public ConditionObject(AbstractQueuedSynchronizer arg0)
                : base(ctor0, new object[]{ arg0 })
            {}

            /**<summary>For internal use only.</summary>*/
            protected ConditionObject(Caffeine.Jni.JConstructor ctr, params object[] args)
                : base(ctr, args)
            {}

            /**<summary>Constructor for wrapping a JObject into a JNI proxy class.</summary>*/
            public ConditionObject(Caffeine.Jni.JObject other)
                : base(other)
            {}

            /**<summary>Returns the class object for AbstractQueuedSynchronizer.ConditionObject.</summary>*/
            public static new Caffeine.Jni.JClass JClass {
                get { return clazz; }
            }

            /**<summary>Calls ConditionObject.await.</summary>*/
            public bool await(long arg0, TimeUnit arg1)
            {
                // arg0 is counted in units of arg1. The result is false if the time ran out before
                // a signal, and true otherwise.
                return await_mid0.CallBoolean(this, new object[] { arg0, arg1 });
            }

            /**<summary>Calls ConditionObject.await.</summary>*/
            public void await()
            {
                await_mid1.CallVoid(this, new object[] {  });
            }

            /**<summary>Calls ConditionObject.signal.</summary>*/
            public void signal()
            {
                signal_mid2.CallVoid(this, new object[] {  });
            }

            /**<summary>Calls ConditionObject.signalAll.</summary>*/
            public void signalAll()
            {
                signalAll_mid3.CallVoid(this, new object[] {  });
            }

            /**<summary>Calls ConditionObject.awaitNanos.</summary>*/
            public long awaitNanos(long arg0)
            {
                // Java returns an estimate of the nanoseconds still left. Waiting with 1000 and
                // being signalled after about 400 gives about 600; a result of zero or less means
                // the time ran out.
                return awaitNanos_mid4.CallLong(this, new object[] { arg0 });
            }

            /**<summary>Calls ConditionObject.awaitUninterruptibly.</summary>*/
            public void awaitUninterruptibly()
            {
                awaitUninterruptibly_mid5.CallVoid(this, new object[] {  });
            }

            /**<summary>Calls ConditionObject.awaitUntil.</summary>*/
            public bool awaitUntil(Date arg0)
            {
                // Returns false if the deadline passed before a signal arrived.
                return awaitUntil_mid6.CallBoolean(this, new object[] { arg0 });
            }
        }
    }
}
