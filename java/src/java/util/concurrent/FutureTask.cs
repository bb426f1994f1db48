/*
 * Wraps java.util.concurrent.FutureTask so C# can build a task from either a Runnable with a
 * result value or a Callable, then run it, wait for it, or query and cancel it. Every method
 * forwards to a handle resolved once by the static constructor; the two get overloads are told
 * apart by their descriptors. All methods are virtual, so a subclass can replace any of them, and
 * the protected constructor lets a subclass pick its own Java constructor.
 */
using System;
using Caffeine.Jni;

namespace java.util.concurrent {
	public class FutureTask : java.lang.Object, RunnableFuture, java.lang.Runnable, Future {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JMethod run_mid0;
		private static readonly JMethod get_mid1;
		private static readonly JMethod get_mid2;
		private static readonly JMethod cancel_mid3;
		private static readonly JMethod isDone_mid4;
		private static readonly JMethod isCancelled_mid5;
		static FutureTask() {
			clazz = JClass.ForName("java/util/concurrent/FutureTask");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Runnable;Ljava/lang/Object;)V");
			ctor1 = clazz.GetConstructor("(Ljava/util/concurrent/Callable;)V");
			run_mid0 = clazz.GetMethod("run", "()V");
			// The J in this descriptor is a Java long, matching the long timeout passed from C#
			// together with a TimeUnit.
			get_mid1 = clazz.GetMethod("get", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
			get_mid2 = clazz.GetMethod("get", "()Ljava/lang/Object;");
			cancel_mid3 = clazz.GetMethod("cancel", "(Z)Z");
			isDone_mid4 = clazz.GetMethod("isDone", "()Z");
			isCancelled_mid5 = clazz.GetMethod("isCancelled", "()Z");
		}
		public FutureTask(java.lang.Runnable arg0, java.lang.Object arg1) : base(ctor0, arg0, arg1) {}
		public FutureTask(Callable arg0) : base(ctor1, arg0) {}

		protected FutureTask(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public FutureTask(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public virtual void run() {
			run_mid0.CallVoid(this);
		}
		public virtual java.lang.Object get(long arg0, TimeUnit arg1) {
			// Timeout and unit are passed to Java in that order, and the result comes back wrapped
			// as an untyped java.lang.Object.
			java.lang.Object returnValue = new java.lang.Object(get_mid1.CallObject(this, arg0, arg1));
			return returnValue;
		}
		public virtual java.lang.Object get() {
			java.lang.Object returnValue = new java.lang.Object(get_mid2.CallObject(this));
			return returnValue;
		}
		public virtual bool cancel(bool arg0) {
			bool returnValue = cancel_mid3.CallBoolean(this, arg0);
			return returnValue;
		}
		public virtual bool isDone() {
			bool returnValue = isDone_mid4.CallBoolean(this);
			return returnValue;
		}
		public virtual bool isCancelled() {
			bool returnValue = isCancelled_mid5.CallBoolean(this);
			return returnValue;
		}
	}
}
