/*
 * Wraps a Java ScheduledExecutorService reference so .NET code can schedule and submit tasks and
 * control shutdown through JNI. The static constructor resolves every method once against the
 * interface class, by name and descriptor. Each instance method then forwards its arguments
 * through the matching cached ID. Returned futures and lists are Java references wrapped in the
 * concrete FutureJNIImpl, ScheduledFutureJNIImpl or ListJNIImpl classes, and invokeAny results are
 * wrapped as plain java.lang.Object. The class itself has only static fields; tasks run on the
 * Java executor's threads.
 */
using java.lang;
using Caffeine.Jni;

namespace java.util.concurrent 
{    
    sealed public class ScheduledExecutorServiceJNIImpl : java.lang.Object, ScheduledExecutorService    
    {
        static readonly JClass clazz;
        static readonly JMethod schedule_mid0;
        static readonly JMethod schedule_mid1;
        static readonly JMethod scheduleAtFixedRate_mid2;
        static readonly JMethod scheduleWithFixedDelay_mid3;
        static readonly JMethod shutdown_mid4;
        static readonly JMethod submit_mid5;
        static readonly JMethod submit_mid6;
        static readonly JMethod submit_mid7;
        static readonly JMethod awaitTermination_mid8;
        static readonly JMethod isShutdown_mid9;
        static readonly JMethod isTerminated_mid10;
        static readonly JMethod shutdownNow_mid11;
        static readonly JMethod invokeAll_mid12;
        static readonly JMethod invokeAll_mid13;
        static readonly JMethod invokeAny_mid14;
        static readonly JMethod invokeAny_mid15;
        static readonly JMethod execute_mid16;
        /// <summary>
        /// The method IDs come from the interface, and a JNI call through an interface method ID
        /// runs the implementation of whatever Java class the wrapped object belongs to. The
        /// Runnable and Callable overloads of schedule and submit share names and differ only in
        /// descriptor.
        /// </summary>
        static ScheduledExecutorServiceJNIImpl()
        {
            clazz = JClass.ForName("java/util/concurrent/ScheduledExecutorService");
            schedule_mid0 = clazz.GetMethod("schedule", "(Ljava/lang/Runnable;JLjava/util/concurrent/TimeUnit;)Ljava/util/concurrent/ScheduledFuture;");
            schedule_mid1 = clazz.GetMethod("schedule", "(Ljava/util/concurrent/Callable;JLjava/util/concurrent/TimeUnit;)Ljava/util/concurrent/ScheduledFuture;");
            scheduleAtFixedRate_mid2 = clazz.GetMethod("scheduleAtFixedRate", "(Ljava/lang/Runnable;JJLjava/util/concurrent/TimeUnit;)Ljava/util/concurrent/ScheduledFuture;");
            scheduleWithFixedDelay_mid3 = clazz.GetMethod("scheduleWithFixedDelay", "(Ljava/lang/Runnable;JJLjava/util/concurrent/TimeUnit;)Ljava/util/concurrent/ScheduledFuture;");
            shutdown_mid4 = clazz.GetMethod("shutdown", "()V");
            submit_mid5 = clazz.GetMethod("submit", "(Ljava/util/concurrent/Callable;)Ljava/util/concurrent/Future;");
            submit_mid6 = clazz.GetMethod("submit", "(Ljava/lang/Runnable;Ljava/lang/Object;)Ljava/util/concurrent/Future;");
            submit_mid7 = clazz.GetMethod("submit", "(Ljava/lang/Runnable;)Ljava/util/concurrent/Future;");
            awaitTermination_mid8 = clazz.GetMethod("awaitTermination", "(JLjava/util/concurrent/TimeUnit;)Z");
            isShutdown_mid9 = clazz.GetMethod("isShutdown", "()Z");
            isTerminated_mid10 = clazz.GetMethod("isTerminated", "()Z");
            shutdownNow_mid11 = clazz.GetMethod("shutdownNow", "()Ljava/util/List;");
            invokeAll_mid12 = clazz.GetMethod("invokeAll", "(Ljava/util/Collection;JLjava/util/concurrent/TimeUnit;)Ljava/util/List;");
            invokeAll_mid13 = clazz.GetMethod("invokeAll", "(Ljava/util/Collection;)Ljava/util/List;");
            invokeAny_mid14 = clazz.GetMethod("invokeAny", "(Ljava/util/Collection;)Ljava/lang/Object;");
            invokeAny_mid15 = clazz.GetMethod("invokeAny", "(Ljava/util/Collection;JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
            execute_mid16 = clazz.GetMethod("execute", "(Ljava/lang/Runnable;)V");
        }
        public ScheduledExecutorServiceJNIImpl(JObject other) : base(other)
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
        /// Runs arg0 once after a delay of arg1, measured in arg2 units. For example,
        /// schedule(task, 5, SECONDS) runs it five seconds after the call, and the returned
        /// ScheduledFuture can cancel it first.
        /// </summary>
        public ScheduledFuture schedule(java.lang.Runnable arg0, long arg1, TimeUnit arg2)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            ScheduledFutureJNIImpl retVal;
            retVal = new ScheduledFutureJNIImpl(schedule_mid0.CallObject(local, arg0, arg1, arg2));
            return retVal;
        }
        public ScheduledFuture schedule(Callable arg0, long arg1, TimeUnit arg2)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            ScheduledFutureJNIImpl retVal;
            retVal = new ScheduledFutureJNIImpl(schedule_mid1.CallObject(local, arg0, arg1, arg2));
            return retVal;
        }
        /// <summary>
        /// arg1 is the initial delay and arg2 the period, both in arg3 units, and start times
        /// follow a fixed schedule. With 0 and 10 seconds, runs begin at 0, 10 and 20 regardless of
        /// how long each run takes. Per Java, a run that throws stops all later runs.
        /// </summary>
        public ScheduledFuture scheduleAtFixedRate(java.lang.Runnable arg0, long arg1, long arg2, TimeUnit arg3)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            ScheduledFutureJNIImpl retVal;
            retVal = new ScheduledFutureJNIImpl(scheduleAtFixedRate_mid2.CallObject(local, arg0, arg1, arg2, arg3));
            return retVal;
        }
        /// <summary>
        /// Here arg2 is the gap between the end of one run and the start of the next. With delay 0,
        /// a gap of 10 and runs lasting 3 seconds, starts fall at 0, 13 and 26.
        /// </summary>
        public ScheduledFuture scheduleWithFixedDelay(java.lang.Runnable arg0, long arg1, long arg2, TimeUnit arg3)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            ScheduledFutureJNIImpl retVal;
            retVal = new ScheduledFutureJNIImpl(scheduleWithFixedDelay_mid3.CallObject(local, arg0, arg1, arg2, arg3));
            return retVal;
        }
        public void shutdown()
        {
            shutdown_mid4.CallVoid(this);
        }
        public Future submit(Callable arg0)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            FutureJNIImpl retVal;
            retVal = new FutureJNIImpl(submit_mid5.CallObject(local, arg0));
            return retVal;
        }
        /// <summary>
        /// When the task completes, the Future yields arg1, the supplied result, instead of the
        /// null that a plain Runnable submission gives.
        /// </summary>
        public Future submit(java.lang.Runnable arg0, java.lang.Object arg1)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            FutureJNIImpl retVal;
            retVal = new FutureJNIImpl(submit_mid6.CallObject(local, arg0, arg1));
            return retVal;
        }
        public Future submit(java.lang.Runnable arg0)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            FutureJNIImpl retVal;
            retVal = new FutureJNIImpl(submit_mid7.CallObject(local, arg0));
            return retVal;
        }
        /// <summary>
        /// Blocks the calling .NET thread inside the JNI call for up to arg0 units of arg1. Returns
        /// true only if the executor terminated in time. It is meant to follow shutdown or
        /// shutdownNow; otherwise it waits out the timeout and returns false.
        /// </summary>
        public bool awaitTermination(long arg0, TimeUnit arg1)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            bool retVal;
            retVal = awaitTermination_mid8.CallBoolean(local, arg0, arg1);
            return retVal;
        }
        public bool isShutdown()
        {
            bool retVal = isShutdown_mid9.CallBoolean(this);
            return retVal;
        }
        public bool isTerminated()
        {
            bool retVal = isTerminated_mid10.CallBoolean(this);
            return retVal;
        }
        /// <summary>
        /// Per Java, this tries to stop running tasks and returns the tasks that never started,
        /// wrapped in ListJNIImpl.
        /// </summary>
        public List shutdownNow()
        {
            ListJNIImpl retVal = new ListJNIImpl(shutdownNow_mid11.CallObject(this));
            return retVal;
        }
        /// <summary>
        /// In the timed form, tasks still unfinished when the timeout expires are cancelled. The
        /// list holds a Future for every task, in input order.
        /// </summary>
        public List invokeAll(Collection arg0, long arg1, TimeUnit arg2)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            ListJNIImpl retVal;
            retVal = new ListJNIImpl(invokeAll_mid12.CallObject(local, arg0, arg1, arg2));
            return retVal;
        }
        public List invokeAll(Collection arg0)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            ListJNIImpl retVal;
            retVal = new ListJNIImpl(invokeAll_mid13.CallObject(local, arg0));
            return retVal;
        }
        /// <summary>
        /// Blocks until one task completes successfully, then returns its result wrapped as a plain
        /// java.lang.Object whatever its Java type.
        /// </summary>
        public java.lang.Object invokeAny(Collection arg0)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            java.lang.Object retVal;
            retVal = new java.lang.Object(invokeAny_mid14.CallObject(local, arg0));
            return retVal;
        }
        public java.lang.Object invokeAny(Collection arg0, long arg1, TimeUnit arg2)
        {
            ScheduledExecutorServiceJNIImpl local = this;
            java.lang.Object retVal;
            retVal = new java.lang.Object(invokeAny_mid15.CallObject(local, arg0, arg1, arg2));
            return retVal;
        }
        /// <summary>
        /// Unlike submit, this returns no Future, so there is no handle to wait on or to cancel.
        /// </summary>
        public void execute(java.lang.Runnable arg0)
        {
            execute_mid16.CallVoid(this, arg0);
        }
    }
}
