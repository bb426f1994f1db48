/*
 * Makes the abstract AtomicIntegerFieldUpdater wrapper concrete. It forwards reads, writes and
 * compare-and-set calls to the Java updater, which acts on an int field of the object passed as
 * the first argument. No state is kept in C#, and atomicity comes from the Java calls.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.util.concurrent.atomic {
  public sealed class AtomicIntegerFieldUpdaterJNIImpl : AtomicIntegerFieldUpdater {
    private static readonly JClass clazz = JClass.ForName("java/util/concurrent/atomic/AtomicIntegerFieldUpdater");
    private static readonly JMethod get_mid0 = clazz.GetMethod("get", "(Ljava/lang/Object;)I");
    private static readonly JMethod set_mid2 = clazz.GetMethod("set", "(Ljava/lang/Object;I)V");
    private static readonly JMethod lazySet_mid4 = clazz.GetMethod("lazySet", "(Ljava/lang/Object;I)V");
    private static readonly JMethod compareAndSet_mid7 = clazz.GetMethod("compareAndSet", "(Ljava/lang/Object;II)Z");
    private static readonly JMethod weakCompareAndSet_mid12 = clazz.GetMethod("weakCompareAndSet", "(Ljava/lang/Object;II)Z");
    public AtomicIntegerFieldUpdaterJNIImpl(JObject other) : base(other) {
    }
    public override int @get(global::java.lang.Object arg0) {
      return get_mid0.CallInt(this, arg0);
    }

    public override void @set(global::java.lang.Object arg0, int arg1) {
      set_mid2.CallVoid(this, arg0, arg1);
    }

    public override void lazySet(global::java.lang.Object arg0, int arg1) {
      lazySet_mid4.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Returns true only if the field held arg1 and was set to arg2. For example, with the field at
    /// 5, compareAndSet(o, 5, 6) yields true, while compareAndSet(o, 4, 6) yields false and leaves
    /// 5.
    /// </summary>
    public override bool compareAndSet(global::java.lang.Object arg0, int arg1, int arg2) {
      return compareAndSet_mid7.CallBoolean(this, arg0, arg1, arg2);
    }

    public override bool weakCompareAndSet(global::java.lang.Object arg0, int arg1, int arg2) {
      return weakCompareAndSet_mid12.CallBoolean(this, arg0, arg1, arg2);
    }
  }
}
