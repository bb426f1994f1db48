/*
 * Wraps a Java object that implements ExecutorService, given as a JObject, so C# code can submit
 * tasks and manage shutdown through JNI. The static constructor resolves the method IDs on the
 * interface type rather than on a concrete class, so one wrapper fits every implementation. Each
 * method forwards its arguments in descriptor order and wraps any returned reference in a proxy:
 * FutureJNIImpl for submitted tasks, ListJNIImpl for task lists, and plain java.lang.Object for
 * single results. No constructor here creates a Java object; instances only wrap existing
 * references.
 */
using Caffeine.Jni;
namespace java.util.concurrent
{
  public sealed class ExecutorServiceJNIImpl : java.lang.Object, java.util.concurrent.ExecutorService, java.util.concurrent.Executor
  {
    private static readonly JClass clazz;
    private static readonly JMethod shutdown_mid0;
    private static readonly JMethod submit_mid1;
    private static readonly JMethod submit_mid2;
    private static readonly JMethod submit_mid3;
    private static readonly JMethod awaitTermination_mid4;
    private static readonly JMethod isShutdown_mid5;
    private static readonly JMethod isTerminated_mid6;
    private static readonly JMethod shutdownNow_mid7;
    private static readonly JMethod invokeAll_mid8;
    private static readonly JMethod invokeAll_mid9;
    private static readonly JMethod invokeAny_mid10;
    private static readonly JMethod invokeAny_mid11;
    private static readonly JMethod execute_mid12;
    static ExecutorServiceJNIImpl()
    {
      clazz = JClass.ForName("java/util/concurrent/ExecutorService");
      shutdown_mid0 = clazz.GetMethod("shutdown", "()V");
      submit_mid1 = clazz.GetMethod("submit", "(Ljava/util/concurrent/Callable;)Ljava/util/concurrent/Future;");
      // The descriptor takes a Runnable followed by a result Object, so the two arguments must
      // keep that order in the array passed at call time.
      submit_mid2 = clazz.GetMethod("submit", "(Ljava/lang/Runnable;Ljava/lang/Object;)Ljava/util/concurrent/Future;");
      submit_mid3 = clazz.GetMethod("submit", "(Ljava/lang/Runnable;)Ljava/util/concurrent/Future;");
      awaitTermination_mid4 = clazz.GetMethod("awaitTermination", "(JLjava/util/concurrent/TimeUnit;)Z");
      isShutdown_mid5 = clazz.GetMethod("isShutdown", "()Z");
      isTerminated_mid6 = clazz.GetMethod("isTerminated", "()Z");
      shutdownNow_mid7 = clazz.GetMethod("shutdownNow", "()Ljava/util/List;");
      // The long timeout ("J") and the TimeUnit follow the collection, matching the three-element
      // argument array in the timed invokeAll.
      invokeAll_mid8 = clazz.GetMethod("invokeAll", "(Ljava/util/Collection;JLjava/util/concurrent/TimeUnit;)Ljava/util/List;");
      invokeAll_mid9 = clazz.GetMethod("invokeAll", "(Ljava/util/Collection;)Ljava/util/List;");
      invokeAny_mid10 = clazz.GetMethod("invokeAny", "(Ljava/util/Collection;)Ljava/lang/Object;");
      invokeAny_mid11 = clazz.GetMethod("invokeAny", "(Ljava/util/Collection;JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
      execute_mid12 = clazz.GetMethod("execute", "(Ljava/lang/Runnable;)V");
    }
    public ExecutorServiceJNIImpl(JObject other) : base(other)
    {
    }
    public static JClass JClass
    {
      get
      {
        return clazz;
      }
    }
    public void shutdown()
    {
      shutdown_mid0.CallVoid(this);
    }
    public java.util.concurrent.Future submit(java.util.concurrent.Callable arg0)
    {
      var _result = new FutureJNIImpl(submit_mid1.CallObject(this, new object[] { arg0 }));
      return _result;
    }
    public java.util.concurrent.Future submit(java.lang.Runnable arg0, java.lang.Object arg1)
    {
      // arg1 is the value that the returned Future's get yields once arg0 has finished, per the
      // Java contract.
      var _result = new FutureJNIImpl(submit_mid2.CallObject(this, new object[] { arg0, arg1 }));
      return _result;
    }
    public java.util.concurrent.Future submit(java.lang.Runnable arg0)
    {
      var _result = new FutureJNIImpl(submit_mid3.CallObject(this, new object[] { arg0 }));
      return _result;
    }
    /// <summary>
    /// Blocks for at most arg0 units of arg1 and returns false if the executor has not terminated
    /// by then; for example, 5 with TimeUnit SECONDS waits up to five seconds.
    /// </summary>
    public bool awaitTermination(long arg0, java.util.concurrent.TimeUnit arg1)
    {
      var _result = awaitTermination_mid4.CallBoolean(this, new object[] { arg0, arg1 });
      return _result;
    }
    public bool isShutdown()
    {
      var _result = isShutdown_mid5.CallBoolean(this);
      return _result;
    }
    public bool isTerminated()
    {
      var _result = isTerminated_mid6.CallBoolean(this);
      return _result;
    }
    public java.util.List shutdownNow()
    {
      // The Java list holds the tasks that never started; it comes back wrapped in ListJNIImpl.
      var _result = new ListJNIImpl(shutdownNow_mid7.CallObject(this));
      return _result;
    }
    public java.util.List invokeAll(java.util.Collection arg0, long arg1, java.util.concurrent.TimeUnit arg2)
    {
      var _result = new ListJNIImpl(invokeAll_mid8.CallObject(this, new object[] { arg0, arg1, arg2 }));
      return _result;
    }
    public java.util.List invokeAll(java.util.Collection arg0)
    {
      var _result = new ListJNIImpl(invokeAll_mid9.CallObject(this, new object[] { arg0 }));
      return _result;
    }
    public java.lang.Object invokeAny(java.util.Collection arg0)
    {
      // The result is wrapped as a plain java.lang.Object whatever its Java type.
      var _result = new java.lang.Object(invokeAny_mid10.CallObject(this, new object[] { arg0 }));
      return _result;
    }
    public java.lang.Object invokeAny(java.util.Collection arg0, long arg1, java.util.concurrent.TimeUnit arg2)
    {
      var _result = new java.lang.Object(invokeAny_mid11.CallObject(this, new object[] { arg0, arg1, arg2 }));
      return _result;
    }
    public void execute(java.lang.Runnable arg0)
    {
      // Returns nothing, so unlike submit there is no Future with which to observe completion or
      // failure.
      execute_mid12.CallVoid(this, new object[] { arg0 });
    }
  }
}
