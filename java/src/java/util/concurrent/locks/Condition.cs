/*
 * Wait and signal operations tied to a Lock. awaitNanos returns the time left, which is zero or
 * below on timeout.
 */
using System;
namespace java.util.concurrent.locks
{
	public interface Condition
	{
		bool await(long arg0,java.util.concurrent.TimeUnit arg1);
		void await();
		void signal();
		void signalAll();
		long awaitNanos(long arg0);
		void awaitUninterruptibly();
		bool awaitUntil(java.util.Date arg0);
	}
}
