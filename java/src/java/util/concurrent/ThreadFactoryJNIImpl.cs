namespace java.util.concurrent {
 using System;
 using System.CodeDom.Compiler;
 using Caffeine.Jni;
 
 /// <summary>
 /// Wraps any Java ThreadFactory; the thread that comes back is wrapped but not started.
 /// </summary>
 public sealed class ThreadFactoryJNIImpl : java.lang.Object, ThreadFactory {
  private static readonly JClass clazz = JClass.ForName("java/util/concurrent/ThreadFactory");
  private static readonly JMethod newThread_mid0 = clazz.GetMethod("newThread", "(Ljava/lang/Runnable;)Ljava/lang/Thread;");
  
  public ThreadFactoryJNIImpl(JObject other): base(other) {}
  public static JClass JClass { get { return clazz; } }
 
  public java.lang.Thread newThread(java.lang.Runnable arg0) {
   // The Java result is wrapped directly; a null thread from the factory is returned as null.
   var result = newThread_mid0.CallObject(this, arg0);
   if (result == null) {
    return null;
   }
   return new java.lang.Thread(result);
  }
 }
}
