/*
 * Lets C# code drive a Java RunnableFuture over JNI. The static constructor looks up the interface
 * and caches one method handle per operation, and each instance method calls its handle on the
 * wrapped Java object. Values from either get overload are wrapped as java.lang.Object, and
 * boolean results come back directly from CallBoolean.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace java.util.concurrent {

  public sealed class RunnableFutureJNIImpl : java.lang.Object, RunnableFuture {

    static readonly JClass    clazz;
    static readonly JMethod   run_mid0, get_mid1, get_mid2, cancel_mid3, isDone_mid4, 
      isCancelled_mid5;

    static RunnableFutureJNIImpl()
    {
      clazz = JClass.ForName("java/util/concurrent/RunnableFuture");
      run_mid0 = clazz.GetMethod("run",
        "()V");
      // J in the descriptor is a Java long, so the timeout arg0 is passed as a long together with
      // its TimeUnit.
      get_mid1 = clazz.GetMethod("get",
        "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
      get_mid2 = clazz.GetMethod("get",
        "()Ljava/lang/Object;");
      cancel_mid3 = clazz.GetMethod("cancel",
        "(Z)Z");
      isDone_mid4 = clazz.GetMethod("isDone",
        "()Z");
      isCancelled_mid5 = clazz.GetMethod("isCancelled",
        "()Z");
    }

    /// <summary>
    /// Wraps an already existing Java future; running, waiting and cancelling all act on that one
    /// Java object.
    /// </summary>
    public RunnableFutureJNIImpl(JObject other) : base(other)
    {}

    public static new JClass JClass => clazz;

    //-------- run --------
    public void run() {
      run_mid0.CallVoid(this);
    }
    //-------- get --------
    public java.lang.Object get(long arg0, TimeUnit arg1) {
      return new java.lang.Object(
        get_mid1.CallObject(this, arg0, arg1));
    }
    //-------- get --------
    public java.lang.Object get() {
      return new java.lang.Object(
        get_mid2.CallObject(this));
    }
    //-------- cancel --------
    public bool cancel(bool arg0) {
      return
        cancel_mid3.CallBoolean(this, arg0);
    }
    //-------- isDone --------
    public bool isDone() {
      return
        isDone_mid4.CallBoolean(this);
    }
    //-------- isCancelled --------
    public bool isCancelled() {
      return
        isCancelled_mid5.CallBoolean(this);
    }
  }
}
