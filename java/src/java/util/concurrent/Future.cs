/*
 * Handle to a pending result. get waits for it, and the timed form waits only up to a bound.
 */
using System;
namespace java.util.concurrent
{
	public interface Future
	{
		java.lang.Object get(long arg0,java.util.concurrent.TimeUnit arg1);
		java.lang.Object get();
		bool cancel(bool arg0);
		bool isDone();
		bool isCancelled();
	}
}
