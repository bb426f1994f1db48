/*
 * The Future of a delayed task. Its remaining delay can be read and compared, alongside the usual
 * get, cancel and status checks.
 */
using System;
using java.lang;
namespace java.util.concurrent
{
	public interface ScheduledFuture : java.util.concurrent.Delayed, java.lang.Comparable, java.util.concurrent.Future
	{
		long getDelay(java.util.concurrent.TimeUnit arg0);
		int compareTo(java.lang.Object arg0);
		java.lang.Object get(long arg0,java.util.concurrent.TimeUnit arg1);
		java.lang.Object get();
		bool cancel(bool arg0);
		bool isDone();
		bool isCancelled();
	}
}
