/*
 * Wraps a Java CyclicBarrier so .NET code can create barriers and call them through JNI. The
 * static constructor looks up the Java class once, and from their JNI descriptors it also looks up
 * both constructors and the six methods. Each instance method then packs its arguments into an
 * object array in descriptor order. It invokes the cached handle on the wrapped Java object and
 * returns the primitive result unchanged. The handles are static readonly, so every instance
 * shares them and none changes after type initialization.
 */
using System;
using Caffeine.Logging;
using Caffeine.Jni;

namespace java.util.concurrent
{
    public class CyclicBarrier : java.lang.Object
    {
        /// <summary>
        /// Handle of the Java class, also returned by the JClass property.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod reset_mid0;
        private static readonly Caffeine.Jni.JMethod await_mid1;
        private static readonly Caffeine.Jni.JMethod await_mid2;
        private static readonly Caffeine.Jni.JMethod getNumberWaiting_mid3;
        private static readonly Caffeine.Jni.JMethod getParties_mid4;
        private static readonly Caffeine.Jni.JMethod isBroken_mid5;

        /// <summary>
        /// Runs before first use of the type, so every handle is set before any constructor or
        /// method needs it. Each descriptor must match the Java signature exactly; for example,
        /// "(ILjava/lang/Runnable;)V" means an int and a Runnable, returning void.
        /// </summary>
        static CyclicBarrier() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/CyclicBarrier");
            ctor0 = clazz.GetConstructor("(I)V");
            ctor1 = clazz.GetConstructor("(ILjava/lang/Runnable;)V");
            reset_mid0 = clazz.GetMethod("reset", "()V");
            await_mid1 = clazz.GetMethod("await", "()I");
            await_mid2 = clazz.GetMethod("await", "(JLjava/util/concurrent/TimeUnit;)I");
            getNumberWaiting_mid3 = clazz.GetMethod("getNumberWaiting", "()I");
            getParties_mid4 = clazz.GetMethod("getParties", "()I");
            isBroken_mid5 = clazz.GetMethod("isBroken", "()Z");
        }

        public CyclicBarrier(int arg0)
            : base(ctor0, new object[]{ arg0 })
        {}

        /// <summary>
        /// Java runs the Runnable as the barrier action once each time all parties arrive, before
        /// they are released.
        /// </summary>
        public CyclicBarrier(int arg0, java.lang.Runnable arg1)
            : base(ctor1, new object[]{ arg0, arg1 })
        {}

        /**<summary>For internal use only.</summary>*/
        protected CyclicBarrier(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {}

        /**<summary>Constructor for wrapping a JObject into a JNI proxy class.</summary>*/
        public CyclicBarrier(Caffeine.Jni.JObject other)
            : base(other)
        {}

        /**<summary>Returns the class object for CyclicBarrier.</summary>*/
        public static new Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        /**<summary>Calls CyclicBarrier.reset.</summary>*/
        public virtual void reset()
        {
            // In Java, threads waiting at the barrier when it is reset see it as broken, and the
            // barrier then begins a new cycle.
            reset_mid0.CallVoid(this, new object[] {  });
        }

        /**<summary>Calls CyclicBarrier.await.</summary>*/
        public virtual int await()
        {
            // Java returns the arrival index: with 3 parties, the first thread to arrive gets 2
            // and the last gets 0.
            int __ret = await_mid1.CallInt(this, new object[] {  });
            return __ret;
        }

        /**<summary>Calls CyclicBarrier.await.</summary>*/
        public virtual int await(long arg0, TimeUnit arg1)
        {
            int __ret = await_mid2.CallInt(this, new object[] { arg0, arg1 });
            return __ret;
        }

        /**<summary>Calls CyclicBarrier.getNumberWaiting.</summary>*/
        public virtual int getNumberWaiting()
        {
            int __ret = getNumberWaiting_mid3.CallInt(this, new object[] {  });
            return __ret;
        }

        /**<summary>Calls CyclicBarrier.getParties.</summary>*/
        public virtual int getParties()
        {
            int __ret = getParties_mid4.CallInt(this, new object[] {  });
            return __ret;
        }

        /**<summary>Calls CyclicBarrier.isBroken.</summary>*/
        public virtual bool isBroken()
        {
            bool __ret = isBroken_mid5.CallBoolean(this, new object[] {  });
            return __ret;
        }
    }
}
