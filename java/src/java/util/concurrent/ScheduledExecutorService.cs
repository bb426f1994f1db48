/*
 * Adds delayed and repeating execution to ExecutorService. It restates the inherited members,
 * which one public method in an implementer satisfies together. Each schedule method returns a
 * ScheduledFuture that can cancel the task.
 */
using System;
using System.Collections.Generic;
using java.lang;
namespace java.util.concurrent
{
	public interface ScheduledExecutorService : java.util.concurrent.ExecutorService, java.util.concurrent.Executor
	{
		java.util.concurrent.ScheduledFuture schedule(java.lang.Runnable arg0,long arg1,java.util.concurrent.TimeUnit arg2);
		java.util.concurrent.ScheduledFuture schedule(java.util.concurrent.Callable arg0,long arg1,java.util.concurrent.TimeUnit arg2);
		/// <summary>
		/// A fixed rate starts runs at the initial delay plus multiples of the period, while a
		/// fixed delay waits after each run ends. For example, with 0, 10 and seconds, the fixed
		/// rate starts runs at 0, 10 and 20. If each run takes 3, the fixed delay starts runs at 0,
		/// 13 and 26.
		/// </summary>
		java.util.concurrent.ScheduledFuture scheduleAtFixedRate(java.lang.Runnable arg0,long arg1,long arg2,java.util.concurrent.TimeUnit arg3);
		java.util.concurrent.ScheduledFuture scheduleWithFixedDelay(java.lang.Runnable arg0,long arg1,long arg2,java.util.concurrent.TimeUnit arg3);
		void shutdown();
		java.util.concurrent.Future submit(java.util.concurrent.Callable arg0);
		java.util.concurrent.Future submit(java.lang.Runnable arg0,java.lang.Object arg1);
		java.util.concurrent.Future submit(java.lang.Runnable arg0);
		bool awaitTermination(long arg0,java.util.concurrent.TimeUnit arg1);
		bool isShutdown();
		bool isTerminated();
		java.util.List shutdownNow();
		java.util.List invokeAll(java.util.Collection arg0,long arg1,java.util.concurrent.TimeUnit arg2);
		java.util.List invokeAll(java.util.Collection arg0);
		java.lang.Object invokeAny(java.util.Collection arg0);
		java.lang.Object invokeAny(java.util.Collection arg0,long arg1,java.util.concurrent.TimeUnit arg2);
		void execute(java.lang.Runnable arg0);
	}
}
