/*
 * Wraps the Java AtomicBoolean so C# code can create one and run its atomic operations over JNI.
 * The flag lives in the Java object, so every call reads or writes that shared value, and the
 * atomicity comes from the Java side.
 */
namespace java.util.concurrent.atomic {
 using System;
 using System.CodeDom.Compiler;
 using Caffeine.Jni;
 
 public class AtomicBoolean : java.lang.Object, java.io.Serializable {
  private static readonly JClass clazz = JClass.ForName("java/util/concurrent/atomic/AtomicBoolean");
  private static readonly JConstructor ctor0 = clazz.GetConstructor("(Z)V");
  private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");
  private static readonly JMethod get_mid0 = clazz.GetMethod("get", "()Z");
  private static readonly JMethod getAndSet_mid1 = clazz.GetMethod("getAndSet", "(Z)Z");
  private static readonly JMethod set_mid2 = clazz.GetMethod("set", "(Z)V");
  private static readonly JMethod lazySet_mid3 = clazz.GetMethod("lazySet", "(Z)V");
  private static readonly JMethod compareAndSet_mid4 = clazz.GetMethod("compareAndSet", "(ZZ)Z");
  private static readonly JMethod weakCompareAndSet_mid5 = clazz.GetMethod("weakCompareAndSet", "(ZZ)Z");
  private static readonly JMethod toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
  
  public AtomicBoolean(bool arg0): base(ctor0, arg0) {}
  /// <summary>
  /// Calls the no-argument Java constructor, which starts the flag as false.
  /// </summary>
  public AtomicBoolean(): base(ctor1) {}
  protected AtomicBoolean(JConstructor ctr, params object[] args): base(ctr, args) {}
  public AtomicBoolean(JObject other): base(other) {}
  public static JClass JClass { get { return clazz; } }
 
  public bool get() {
   return get_mid0.CallBoolean(this);
  }
 
  public bool getAndSet(bool arg0) {
   // Returns the previous value. With the flag true, getAndSet(false) returns true and leaves the
   // flag false.
   return getAndSet_mid1.CallBoolean(this, arg0);
  }
 
  public void set(bool arg0) {
   set_mid2.CallVoid(this, arg0);
  }
 
  public void lazySet(bool arg0) {
   lazySet_mid3.CallVoid(this, arg0);
  }
 
  public bool compareAndSet(bool arg0, bool arg1) {
   // Returns true only when the current value equals arg0, in which case the flag becomes arg1. On
   // a true flag, compareAndSet(false, true) returns false and changes nothing.
   return compareAndSet_mid4.CallBoolean(this, arg0, arg1);
  }
 
  public virtual bool weakCompareAndSet(bool arg0, bool arg1) {
   return weakCompareAndSet_mid5.CallBoolean(this, arg0, arg1);
  }
 
  public override java.lang.String toString() {
   return new java.lang.String(toString_mid6.CallObject(this));
  }
 }
}
