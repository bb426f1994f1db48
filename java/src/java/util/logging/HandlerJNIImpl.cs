/*
 * Supplies a concrete Handler whose close, flush and publish are forwarded over JNI to an existing
 * Java Handler object. The method handles are resolved once in the static constructor. Unlike the
 * other two wrappers, this class overrides members of a Handler base class instead of implementing
 * an interface.
 */
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace java.util.logging {
  public sealed class HandlerJNIImpl : Handler {

    static readonly JClass    clazz;
    static readonly JMethod   close_mid0, flush_mid1, publish_mid10;

    static HandlerJNIImpl()
    {
      clazz = JClass.ForName("java/util/logging/Handler");
      close_mid0 = clazz.GetMethod("close",
        "()V");
      flush_mid1 = clazz.GetMethod("flush",
        "()V");
      publish_mid10 = clazz.GetMethod("publish",
        "(Ljava/util/logging/LogRecord;)V");
    }

    public HandlerJNIImpl(JObject other) : base(other)
    {}

    //-------- close --------
    public override void close() {
      close_mid0.CallVoid(this);
    }
    //-------- flush --------
    public override void flush() {
      flush_mid1.CallVoid(this);
    }
    //-------- publish --------
    public override void publish(LogRecord arg0) {
      publish_mid10.CallVoid(this, arg0);
    }
  }
}
