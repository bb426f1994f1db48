/*
 * Concrete proxy for a TimerTask reference obtained from Java; its run forwards to the Java
 * object's run through a method ID resolved on java/util/TimerTask.
 */
using Caffeine.Jni;

namespace java.util
{
  public sealed class TimerTaskJNIImpl : TimerTask
  {
    private static readonly JClass clazz;
    private static readonly JMethod run_mid0;
    static TimerTaskJNIImpl()
    {
      clazz = JClass.ForName("java/util/TimerTask");
      run_mid0 = clazz.GetMethod("run", "()V");
    }
    public TimerTaskJNIImpl(JObject other) : base(other) { }
    public override void run()
    {
      run_mid0.CallVoid(this);
    }
  }
}
