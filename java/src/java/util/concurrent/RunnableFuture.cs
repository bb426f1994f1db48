/*
 * A Future that is itself the Runnable computing its result, so running it completes the Future.
 */
using System;
using java.lang;
namespace java.util.concurrent
{
	public interface RunnableFuture : java.lang.Runnable, java.util.concurrent.Future
	{
		void run();
		java.lang.Object get(long arg0,java.util.concurrent.TimeUnit arg1);
		java.lang.Object get();
		bool cancel(bool arg0);
		bool isDone();
		bool isCancelled();
	}
}
