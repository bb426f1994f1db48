/*
 * Accepts tasks and hands back their Futures in completion order. take waits, while poll returns
 * at once or after a timeout.
 */
using System;
namespace java.util.concurrent
{
	public interface CompletionService
	{
		java.util.concurrent.Future poll(long arg0,java.util.concurrent.TimeUnit arg1);
		java.util.concurrent.Future poll();
		java.util.concurrent.Future take();
		java.util.concurrent.Future submit(java.lang.Runnable arg0,java.lang.Object arg1);
		java.util.concurrent.Future submit(java.util.concurrent.Callable arg0);
	}
}
