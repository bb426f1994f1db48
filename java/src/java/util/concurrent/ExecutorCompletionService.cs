/*
 * Exposes Java's ExecutorCompletionService to C# through JNI. The static constructor resolves two
 * constructors and five methods, and each C# method forwards to the Java object bound to this
 * proxy. Tasks go in through submit, and their finished Futures come back out through take or
 * poll. Each returned reference is wrapped in a FutureJNIImpl, and all queuing, blocking and
 * timing happen inside the Java object.
 */
using System;
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace java.util.concurrent
{
	public class ExecutorCompletionService : java.lang.Object, CompletionService
	{
		static readonly JClass clazz;
		static readonly JConstructor ctor0;
		static readonly JConstructor ctor1;
		static readonly JMethod poll_mid0;
		static readonly JMethod poll_mid1;
		static readonly JMethod take_mid2;
		static readonly JMethod submit_mid3;
		static readonly JMethod submit_mid4;

		// Constructors ------------------------------------------------
		static ExecutorCompletionService()
		{
			clazz = JClass.ForName("java/util/concurrent/ExecutorCompletionService");
			
			ctor0 = clazz.GetConstructor("(Ljava/util/concurrent/Executor;Ljava/util/concurrent/BlockingQueue;)V");
			ctor1 = clazz.GetConstructor("(Ljava/util/concurrent/Executor;)V");
			// J is the JNI code for a 64-bit long, so the C# long timeout passes through with no
			// narrowing.
			poll_mid0 = clazz.GetMethod("poll", "(JLjava/util/concurrent/TimeUnit;)Ljava/util/concurrent/Future;");
			poll_mid1 = clazz.GetMethod("poll", "()Ljava/util/concurrent/Future;");
			take_mid2 = clazz.GetMethod("take", "()Ljava/util/concurrent/Future;");
			submit_mid3 = clazz.GetMethod("submit", "(Ljava/lang/Runnable;Ljava/lang/Object;)Ljava/util/concurrent/Future;");
			submit_mid4 = clazz.GetMethod("submit", "(Ljava/util/concurrent/Callable;)Ljava/util/concurrent/Future;");
			
		}

		/// <summary>
		/// The two-argument form hands a caller-supplied BlockingQueue to the Java constructor,
		/// while the one-argument form leaves the choice of queue to Java.
		/// </summary>
		public ExecutorCompletionService(Executor arg0, BlockingQueue arg1) : base(ctor0, arg0, arg1)
		{
		}
		
		public ExecutorCompletionService(Executor arg0) : base(ctor1, arg0)
		{
		}
		
		protected ExecutorCompletionService(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		
		public ExecutorCompletionService(JObject other) : base(other)
		{
		}
		
		// Methods ------------------------------------------------------
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		public virtual Future poll(long arg0, TimeUnit arg1)
		{
			var __return = new FutureJNIImpl(poll_mid0.CallObject(this, arg0, arg1));
			return __return;

		}
		public virtual Future poll()
		{
			var __return = new FutureJNIImpl(poll_mid1.CallObject(this));
			return __return;

		}
		/// <summary>
		/// Any wait for a completed task happens inside the Java call, so the calling C# thread is
		/// held for all of it.
		/// </summary>
		public virtual Future take()
		{
			var __return = new FutureJNIImpl(take_mid2.CallObject(this));
			return __return;

		}
		public virtual Future submit(java.lang.Runnable arg0, java.lang.Object arg1)
		{
			var __return = new FutureJNIImpl(submit_mid3.CallObject(this, arg0, arg1));
			return __return;

		}
		public virtual Future submit(Callable arg0)
		{
			var __return = new FutureJNIImpl(submit_mid4.CallObject(this, arg0));
			return __return;

		}

	} /* End class ExecutorCompletionService */

} /* End namespace java.util.concurrent */
