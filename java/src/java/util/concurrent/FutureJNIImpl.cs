/*
 * Wraps a Java Future, the handle returned by a task submission, so C# code can wait for, cancel
 * or poll the task through JNI; each method forwards to a method ID resolved once on the Future
 * interface.
 */
using Caffeine.Jni;
namespace java.util.concurrent
{
  public sealed class FutureJNIImpl : java.lang.Object, java.util.concurrent.Future
  {
    private static readonly JClass clazz;
    private static readonly JMethod get_mid0;
    private static readonly JMethod get_mid1;
    private static readonly JMethod cancel_mid2;
    private static readonly JMethod isDone_mid3;
    private static readonly JMethod isCancelled_mid4;
    static FutureJNIImpl()
    {
      clazz = JClass.ForName("java/util/concurrent/Future");
      get_mid0 = clazz.GetMethod("get", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
      get_mid1 = clazz.GetMethod("get", "()Ljava/lang/Object;");
      cancel_mid2 = clazz.GetMethod("cancel", "(Z)Z");
      isDone_mid3 = clazz.GetMethod("isDone", "()Z");
      isCancelled_mid4 = clazz.GetMethod("isCancelled", "()Z");
    }
    public FutureJNIImpl(JObject other) : base(other)
    {
    }
    public static JClass JClass
    {
      get
      {
        return clazz;
      }
    }
    public java.lang.Object @get(long arg0, java.util.concurrent.TimeUnit arg1)
    {
      // Waits at most arg0 units of arg1 for the result; the Java value, whatever its type, comes
      // back as a plain java.lang.Object wrapper.
      var _result = new java.lang.Object(get_mid0.CallObject(this, new object[] { arg0, arg1 }));
      return _result;
    }
    public java.lang.Object @get()
    {
      var _result = new java.lang.Object(get_mid1.CallObject(this));
      return _result;
    }
    public bool cancel(bool arg0)
    {
      // arg0 says whether a task that is already running may be interrupted; the result is false
      // when the task could not be cancelled, for example because it had already completed.
      var _result = cancel_mid2.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public bool isDone()
    {
      var _result = isDone_mid3.CallBoolean(this);
      return _result;
    }
    public bool isCancelled()
    {
      var _result = isCancelled_mid4.CallBoolean(this);
      return _result;
    }
  }
}
