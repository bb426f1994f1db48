/*
 * Exposes the static factory methods of Java's java.util.concurrent.Executors to .NET through JNI.
 * The static constructor looks up the Java class and twenty static method handles once. Each C#
 * static method invokes one of them with a null receiver and wraps the returned Java reference in
 * an adapter such as ExecutorServiceJNIImpl or CallableJNIImpl. The type holds no instance state:
 * the executors and callables live in the Java runtime, and the adapters forward later calls to
 * them.
 */
using Caffeine.Jni;

namespace java.util.concurrent
{
    public class Executors : java.lang.Object
    {
        /// <summary>
        /// Each handle is looked up with GetStaticMethod because the Java methods are static. Field
        /// numbering does not follow overload order: newScheduledThreadPool_mid9 is the
        /// two-argument form and _mid10 the one-argument form. Any edit must keep name, descriptor
        /// and call site paired.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JMethod callable_mid0;
        private static readonly JMethod callable_mid1;
        private static readonly JMethod callable_mid2;
        private static readonly JMethod callable_mid3;
        private static readonly JMethod newCachedThreadPool_mid4;
        private static readonly JMethod newCachedThreadPool_mid5;
        private static readonly JMethod defaultThreadFactory_mid6;
        private static readonly JMethod newFixedThreadPool_mid7;
        private static readonly JMethod newFixedThreadPool_mid8;
        private static readonly JMethod newScheduledThreadPool_mid9;
        private static readonly JMethod newScheduledThreadPool_mid10;
        private static readonly JMethod newSingleThreadExecutor_mid11;
        private static readonly JMethod newSingleThreadExecutor_mid12;
        private static readonly JMethod newSingleThreadScheduledExecutor_mid13;
        private static readonly JMethod newSingleThreadScheduledExecutor_mid14;
        private static readonly JMethod privilegedCallable_mid15;
        private static readonly JMethod privilegedCallableUsingCurrentClassLoader_mid16;
        private static readonly JMethod privilegedThreadFactory_mid17;
        private static readonly JMethod unconfigurableExecutorService_mid18;
        private static readonly JMethod unconfigurableScheduledExecutorService_mid19;
        
        static Executors()
        {
            clazz = JClass.ForName("java/util/concurrent/Executors");
            // The four callable overloads differ only by descriptor. C# chooses among them by the
            // argument's static type, so an object implementing more than one of these interfaces
            // may need a cast.
            callable_mid0 = clazz.GetStaticMethod("callable", "(Ljava/lang/Runnable;Ljava/lang/Object;)Ljava/util/concurrent/Callable;");
            callable_mid1 = clazz.GetStaticMethod("callable", "(Ljava/lang/Runnable;)Ljava/util/concurrent/Callable;");
            callable_mid2 = clazz.GetStaticMethod("callable", "(Ljava/security/PrivilegedAction;)Ljava/util/concurrent/Callable;");
            callable_mid3 = clazz.GetStaticMethod("callable", "(Ljava/security/PrivilegedExceptionAction;)Ljava/util/concurrent/Callable;");
            newCachedThreadPool_mid4 = clazz.GetStaticMethod("newCachedThreadPool", "(Ljava/util/concurrent/ThreadFactory;)Ljava/util/concurrent/ExecutorService;");
            newCachedThreadPool_mid5 = clazz.GetStaticMethod("newCachedThreadPool", "()Ljava/util/concurrent/ExecutorService;");
            defaultThreadFactory_mid6 = clazz.GetStaticMethod("defaultThreadFactory", "()Ljava/util/concurrent/ThreadFactory;");
            newFixedThreadPool_mid7 = clazz.GetStaticMethod("newFixedThreadPool", "(I)Ljava/util/concurrent/ExecutorService;");
            newFixedThreadPool_mid8 = clazz.GetStaticMethod("newFixedThreadPool", "(ILjava/util/concurrent/ThreadFactory;)Ljava/util/concurrent/ExecutorService;");
            newScheduledThreadPool_mid9 = clazz.GetStaticMethod("newScheduledThreadPool", "(ILjava/util/concurrent/ThreadFactory;)Ljava/util/concurrent/ScheduledExecutorService;");
            newScheduledThreadPool_mid10 = clazz.GetStaticMethod("newScheduledThreadPool", "(I)Ljava/util/concurrent/ScheduledExecutorService;");
            newSingleThreadExecutor_mid11 = clazz.GetStaticMethod("newSingleThreadExecutor", "()Ljava/util/concurrent/ExecutorService;");
            newSingleThreadExecutor_mid12 = clazz.GetStaticMethod("newSingleThreadExecutor", "(Ljava/util/concurrent/ThreadFactory;)Ljava/util/concurrent/ExecutorService;");
            newSingleThreadScheduledExecutor_mid13 = clazz.GetStaticMethod("newSingleThreadScheduledExecutor", "(Ljava/util/concurrent/ThreadFactory;)Ljava/util/concurrent/ScheduledExecutorService;");
            newSingleThreadScheduledExecutor_mid14 = clazz.GetStaticMethod("newSingleThreadScheduledExecutor", "()Ljava/util/concurrent/ScheduledExecutorService;");
            privilegedCallable_mid15 = clazz.GetStaticMethod("privilegedCallable", "(Ljava/util/concurrent/Callable;)Ljava/util/concurrent/Callable;");
            privilegedCallableUsingCurrentClassLoader_mid16 = clazz.GetStaticMethod("privilegedCallableUsingCurrentClassLoader", "(Ljava/util/concurrent/Callable;)Ljava/util/concurrent/Callable;");
            privilegedThreadFactory_mid17 = clazz.GetStaticMethod("privilegedThreadFactory", "()Ljava/util/concurrent/ThreadFactory;");
            unconfigurableExecutorService_mid18 = clazz.GetStaticMethod("unconfigurableExecutorService", "(Ljava/util/concurrent/ExecutorService;)Ljava/util/concurrent/ExecutorService;");
            unconfigurableScheduledExecutorService_mid19 = clazz.GetStaticMethod("unconfigurableScheduledExecutorService", "(Ljava/util/concurrent/ScheduledExecutorService;)Ljava/util/concurrent/ScheduledExecutorService;");
        }

        /// <summary>
        /// Only the protected JConstructor form and the JObject-wrapping form exist, with no public
        /// no-argument constructor, because the type is used through its static members.
        /// </summary>
        protected Executors(JConstructor ctr, params object[] args) : base(ctr, args) { }
        
        public Executors(JObject other) : base(other) { }
        
        public static JClass JClass { get => clazz;}

        /// <summary>
        /// A null receiver is how a static Java method is invoked. The resulting Callable runs arg0
        /// and then returns arg1 as its result.
        /// </summary>
        public static Callable callable(java.lang.Runnable arg0, java.lang.Object arg1) => new CallableJNIImpl(callable_mid0.CallObject(null, arg0, arg1));
        /// <summary>
        /// The resulting Callable returns null after running the Runnable.
        /// </summary>
        public static Callable callable(java.lang.Runnable arg0) => new CallableJNIImpl(callable_mid1.CallObject(null, arg0));
        public static Callable callable(java.security.PrivilegedAction arg0) => new CallableJNIImpl(callable_mid2.CallObject(null, arg0));
        public static Callable callable(java.security.PrivilegedExceptionAction arg0) => new CallableJNIImpl(callable_mid3.CallObject(null, arg0));
        /// <summary>
        /// The pool creates its threads through arg0, reuses idle ones and ends those left unused
        /// for sixty seconds.
        /// </summary>
        public static ExecutorService newCachedThreadPool(ThreadFactory arg0) => new ExecutorServiceJNIImpl(newCachedThreadPool_mid4.CallObject(null, arg0));
        public static ExecutorService newCachedThreadPool() => new ExecutorServiceJNIImpl(newCachedThreadPool_mid5.CallObject(null));
        public static ThreadFactory defaultThreadFactory() => new ThreadFactoryJNIImpl(defaultThreadFactory_mid6.CallObject(null));
        /// <summary>
        /// arg0 is the thread count. For example, 4 lets at most four tasks run at once while the
        /// rest wait in an unbounded queue. Java rejects zero or less with
        /// IllegalArgumentException.
        /// </summary>
        public static ExecutorService newFixedThreadPool(int arg0) => new ExecutorServiceJNIImpl(newFixedThreadPool_mid7.CallObject(null, arg0));
        public static ExecutorService newFixedThreadPool(int arg0, ThreadFactory arg1) => new ExecutorServiceJNIImpl(newFixedThreadPool_mid8.CallObject(null, arg0, arg1));
        /// <summary>
        /// arg0 is the core pool size, whose threads are kept even when idle, and arg1 creates the
        /// pool's threads.
        /// </summary>
        public static ScheduledExecutorService newScheduledThreadPool(int arg0, ThreadFactory arg1) => new ScheduledExecutorServiceJNIImpl(newScheduledThreadPool_mid9.CallObject(null, arg0, arg1));
        public static ScheduledExecutorService newScheduledThreadPool(int arg0) => new ScheduledExecutorServiceJNIImpl(newScheduledThreadPool_mid10.CallObject(null, arg0));
        /// <summary>
        /// Tasks run one at a time, in submission order, on a single worker thread.
        /// </summary>
        public static ExecutorService newSingleThreadExecutor() => new ExecutorServiceJNIImpl(newSingleThreadExecutor_mid11.CallObject(null));
        public static ExecutorService newSingleThreadExecutor(ThreadFactory arg0) => new ExecutorServiceJNIImpl(newSingleThreadExecutor_mid12.CallObject(null, arg0));
        public static ScheduledExecutorService newSingleThreadScheduledExecutor(ThreadFactory arg0) => new ScheduledExecutorServiceJNIImpl(newSingleThreadScheduledExecutor_mid13.CallObject(null, arg0));
        public static ScheduledExecutorService newSingleThreadScheduledExecutor() => new ScheduledExecutorServiceJNIImpl(newSingleThreadScheduledExecutor_mid14.CallObject(null));
        /// <summary>
        /// Wraps arg0 so that it runs under the access control context captured when this method is
        /// called.
        /// </summary>
        public static Callable privilegedCallable(Callable arg0) => new CallableJNIImpl(privilegedCallable_mid15.CallObject(null, arg0));
        public static Callable privilegedCallableUsingCurrentClassLoader(Callable arg0) => new CallableJNIImpl(privilegedCallableUsingCurrentClassLoader_mid16.CallObject(null, arg0));
        public static ThreadFactory privilegedThreadFactory() => new ThreadFactoryJNIImpl(privilegedThreadFactory_mid17.CallObject(null));
        /// <summary>
        /// The returned service forwards only ExecutorService methods to arg0, so callers cannot
        /// cast it back to reach pool-configuration methods.
        /// </summary>
        public static ExecutorService unconfigurableExecutorService(ExecutorService arg0) => new ExecutorServiceJNIImpl(unconfigurableExecutorService_mid18.CallObject(null, arg0));
        /// <summary>
        /// Works the same way for scheduled services, exposing only the ScheduledExecutorService
        /// methods of arg0.
        /// </summary>
        public static ScheduledExecutorService unconfigurableScheduledExecutorService(ScheduledExecutorService arg0) => new ScheduledExecutorServiceJNIImpl(unconfigurableScheduledExecutorService_mid19.CallObject(null, arg0));
    }
}
