/*
 * Wraps the Java AtomicLongFieldUpdater, which atomically reads and updates a long field of other
 * objects. Five operations are abstract here and are implemented by AtomicLongFieldUpdaterJNIImpl,
 * while the rest call the Java method on this reference over JNI. newUpdater is the entry point:
 * it asks Java for an updater and wraps the result in that implementation class, so the abstract
 * calls have a body.
 */
namespace java.util.concurrent.atomic {
 using System;
 using System.CodeDom.Compiler;
 using Caffeine.Jni;
 
 public abstract class AtomicLongFieldUpdater : java.lang.Object {
  private static readonly JClass clazz = JClass.ForName("java/util/concurrent/atomic/AtomicLongFieldUpdater");
  private static readonly JMethod get_mid0 = clazz.GetMethod("get", "(Ljava/lang/Object;)J");
  private static readonly JMethod getAndSet_mid1 = clazz.GetMethod("getAndSet", "(Ljava/lang/Object;J)J");
  private static readonly JMethod set_mid2 = clazz.GetMethod("set", "(Ljava/lang/Object;J)V");
  /// <summary>
  /// This is a static lookup, called with a null target. Its descriptor takes a Class and a field
  /// name and returns the updater.
  /// </summary>
  private static readonly JMethod newUpdater_mid3 = clazz.GetStaticMethod("newUpdater", "(Ljava/lang/Class;Ljava/lang/String;)Ljava/util/concurrent/atomic/AtomicLongFieldUpdater;");
  private static readonly JMethod lazySet_mid4 = clazz.GetMethod("lazySet", "(Ljava/lang/Object;J)V");
  private static readonly JMethod getAndAdd_mid5 = clazz.GetMethod("getAndAdd", "(Ljava/lang/Object;J)J");
  private static readonly JMethod addAndGet_mid6 = clazz.GetMethod("addAndGet", "(Ljava/lang/Object;J)J");
  private static readonly JMethod compareAndSet_mid7 = clazz.GetMethod("compareAndSet", "(Ljava/lang/Object;JJ)Z");
  private static readonly JMethod decrementAndGet_mid8 = clazz.GetMethod("decrementAndGet", "(Ljava/lang/Object;)J");
  private static readonly JMethod getAndDecrement_mid9 = clazz.GetMethod("getAndDecrement", "(Ljava/lang/Object;)J");
  private static readonly JMethod getAndIncrement_mid10 = clazz.GetMethod("getAndIncrement", "(Ljava/lang/Object;)J");
  private static readonly JMethod incrementAndGet_mid11 = clazz.GetMethod("incrementAndGet", "(Ljava/lang/Object;)J");
  private static readonly JMethod weakCompareAndSet_mid12 = clazz.GetMethod("weakCompareAndSet", "(Ljava/lang/Object;JJ)Z");
  
  /// <summary>
  /// A subclass must supply each abstract member, and AtomicLongFieldUpdaterJNIImpl does so with
  /// its own handles.
  /// </summary>
  public abstract long get(java.lang.Object arg0);
  public abstract void set(java.lang.Object arg0, long arg1);
  public abstract void lazySet(java.lang.Object arg0, long arg1);
  public abstract bool compareAndSet(java.lang.Object arg0, long arg1, long arg2);
  public abstract bool weakCompareAndSet(java.lang.Object arg0, long arg1, long arg2);
  protected AtomicLongFieldUpdater(JConstructor ctr, params object[] args): base(ctr, args) {}
  public AtomicLongFieldUpdater(JObject other): base(other) {}
  public static JClass JClass { get { return clazz; } }
 
  public virtual long getAndSet(java.lang.Object arg0, long arg1) {
   // arg0 is the object whose field is updated, and the old value is returned.
   return getAndSet_mid1.CallLong(this, arg0, arg1);
  }
 
  public static AtomicLongFieldUpdater newUpdater(java.lang.Class arg0, java.lang.String arg1) {
   // The Java result is wrapped in the concrete JNI implementation class, because this type is
   // abstract and cannot be created directly.
   return new AtomicLongFieldUpdaterJNIImpl(newUpdater_mid3.CallObject(null, arg0, arg1));
  }
 
  public virtual long getAndAdd(java.lang.Object arg0, long arg1) {
   // Returns the value before the add. With the field at 10, getAndAdd(obj, 5) returns 10 and
   // leaves 15.
   return getAndAdd_mid5.CallLong(this, arg0, arg1);
  }
 
  public virtual long addAndGet(java.lang.Object arg0, long arg1) {
   // Returns the value after the add. With the field at 10, addAndGet(obj, 5) returns 15.
   return addAndGet_mid6.CallLong(this, arg0, arg1);
  }
 
  public virtual long decrementAndGet(java.lang.Object arg0) {
   return decrementAndGet_mid8.CallLong(this, arg0);
  }
 
  public virtual long getAndDecrement(java.lang.Object arg0) {
   // Returns the old value: a field at 3 yields 3 and becomes 2, where decrementAndGet would yield
   // 2.
   return getAndDecrement_mid9.CallLong(this, arg0);
  }
 
  public virtual long getAndIncrement(java.lang.Object arg0) {
   return getAndIncrement_mid10.CallLong(this, arg0);
  }
 
  public virtual long incrementAndGet(java.lang.Object arg0) {
   return incrementAndGet_mid11.CallLong(this, arg0);
  }
 }
}
