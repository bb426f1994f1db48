/*
 * Supplies the five abstract operations of AtomicLongFieldUpdater by forwarding each one to the
 * Java method of the same name on the wrapped reference. Its handles are looked up again on the
 * same Java class, with the same descriptors as the base class uses.
 */
namespace java.util.concurrent.atomic {
 using System;
 using System.CodeDom.Compiler;
 using Caffeine.Jni;
 
 public sealed class AtomicLongFieldUpdaterJNIImpl : AtomicLongFieldUpdater {
  private static readonly JClass clazz = JClass.ForName("java/util/concurrent/atomic/AtomicLongFieldUpdater");
  private static readonly JMethod get_mid0 = clazz.GetMethod("get", "(Ljava/lang/Object;)J");
  private static readonly JMethod set_mid2 = clazz.GetMethod("set", "(Ljava/lang/Object;J)V");
  private static readonly JMethod lazySet_mid4 = clazz.GetMethod("lazySet", "(Ljava/lang/Object;J)V");
  private static readonly JMethod compareAndSet_mid7 = clazz.GetMethod("compareAndSet", "(Ljava/lang/Object;JJ)Z");
  private static readonly JMethod weakCompareAndSet_mid12 = clazz.GetMethod("weakCompareAndSet", "(Ljava/lang/Object;JJ)Z");
  
  /// <summary>
  /// This only wraps an existing Java reference, and newUpdater in the base class creates instances
  /// this way.
  /// </summary>
  public AtomicLongFieldUpdaterJNIImpl(JObject other): base(other) {}
 
  public override long get(java.lang.Object arg0) {
   return get_mid0.CallLong(this, arg0);
  }
 
  public override void set(java.lang.Object arg0, long arg1) {
   set_mid2.CallVoid(this, arg0, arg1);
  }
 
  public override void lazySet(java.lang.Object arg0, long arg1) {
   // Works like set, but the Java method only promises that the write becomes visible eventually,
   // not at once.
   lazySet_mid4.CallVoid(this, arg0, arg1);
  }
 
  public override bool compareAndSet(java.lang.Object arg0, long arg1, long arg2) {
   return compareAndSet_mid7.CallBoolean(this, arg0, arg1, arg2);
  }
 
  public override bool weakCompareAndSet(java.lang.Object arg0, long arg1, long arg2) {
   return weakCompareAndSet_mid12.CallBoolean(this, arg0, arg1, arg2);
  }
 }
}
