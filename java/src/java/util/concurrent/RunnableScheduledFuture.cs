/*
 * Combines a runnable Future with a scheduling delay and an ordering. isPeriodic tells whether the
 * task repeats or runs once.
 */
using System;
using java.lang;
namespace java.util.concurrent
{
	public interface RunnableScheduledFuture : java.util.concurrent.RunnableFuture, java.lang.Runnable, java.util.concurrent.ScheduledFuture, java.util.concurrent.Delayed, java.lang.Comparable, java.util.concurrent.Future
	{
		bool isPeriodic();
		void run();
		java.lang.Object get(long arg0,java.util.concurrent.TimeUnit arg1);
		java.lang.Object get();
		bool cancel(bool arg0);
		bool isDone();
		bool isCancelled();
		/// <summary>
		/// getDelay and compareTo come from Delayed, so scheduled tasks can be ordered by the time
		/// they have left.
		/// </summary>
		long getDelay(java.util.concurrent.TimeUnit arg0);
		int compareTo(java.lang.Object arg0);
	}
}
