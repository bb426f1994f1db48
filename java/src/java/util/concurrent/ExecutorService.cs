/*
 * Adds to Executor a way to submit tasks that returns Futures, bulk invocation and a lifecycle.
 * shutdown refuses new tasks, shutdownNow also returns the tasks that never started, and
 * awaitTermination waits up to a timeout.
 */
using System;
using System.Collections.Generic;
using java.lang;
namespace java.util.concurrent
{
	public interface ExecutorService : java.util.concurrent.Executor
	{
		void shutdown();
		java.util.concurrent.Future submit(java.util.concurrent.Callable arg0);
		java.util.concurrent.Future submit(java.lang.Runnable arg0,java.lang.Object arg1);
		java.util.concurrent.Future submit(java.lang.Runnable arg0);
		bool awaitTermination(long arg0,java.util.concurrent.TimeUnit arg1);
		bool isShutdown();
		bool isTerminated();
		java.util.List shutdownNow();
		/// <summary>
		/// invokeAll returns one Future per task once all have finished. invokeAny returns the
		/// result of one task that completed normally.
		/// </summary>
		java.util.List invokeAll(java.util.Collection arg0,long arg1,java.util.concurrent.TimeUnit arg2);
		java.util.List invokeAll(java.util.Collection arg0);
		java.lang.Object invokeAny(java.util.Collection arg0);
		java.lang.Object invokeAny(java.util.Collection arg0,long arg1,java.util.concurrent.TimeUnit arg2);
		void execute(java.lang.Runnable arg0);
	}
}
