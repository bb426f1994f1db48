/*
 * Explicit locking; lock_ ends in an underscore because lock is a C# keyword.
 */
namespace java.util.concurrent.locks
{
	public interface Lock
	{
		void lock_();
		void unlock();
		bool tryLock(long arg0,java.util.concurrent.TimeUnit arg1);
		bool tryLock();
		void lockInterruptibly();
		java.util.concurrent.locks.Condition newCondition();
	}
}
