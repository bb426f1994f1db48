/*
 * Abstract proxy for Java java.util.TimerTask: run stays abstract for subclasses, while cancel and
 * scheduledExecutionTime forward to the Java task through JNI method IDs resolved once.
 */
using Caffeine.Jni;

namespace java.util
{
  public abstract class TimerTask : java.lang.Object, java.lang.Runnable
  {
    private static readonly JClass clazz;
    private static readonly JMethod run_mid0;
    private static readonly JMethod cancel_mid1;
    private static readonly JMethod scheduledExecutionTime_mid2;
    public abstract void run();
    static TimerTask()
    {
      clazz = JClass.ForName("java/util/TimerTask");
      run_mid0 = clazz.GetMethod("run", "()V");
      cancel_mid1 = clazz.GetMethod("cancel", "()Z");
      scheduledExecutionTime_mid2 = clazz.GetMethod("scheduledExecutionTime", "()J");
    }
    /// <summary>
    /// No public constructor creates a Java task; subclasses name the Java constructor, and the
    /// JObject form wraps an existing reference.
    /// </summary>
    protected TimerTask(JConstructor ctr, params object [] args) : base(ctr, args) { }
    public TimerTask(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
    public virtual bool cancel()
    {
      /* DIRECT */bool __res = cancel_mid1.CallBoolean(this);
      return __res;
    }
    public virtual long scheduledExecutionTime()
    {
      /* DIRECT */long __res = scheduledExecutionTime_mid2.CallLong(this);
      return __res;
    }
  }
}
