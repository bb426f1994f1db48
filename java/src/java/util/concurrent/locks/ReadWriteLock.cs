/*
 * Pairs a shared read Lock with an exclusive write Lock.
 */
namespace java.util.concurrent.locks
{
	public interface ReadWriteLock
	{
		java.util.concurrent.locks.Lock writeLock();
		java.util.concurrent.locks.Lock readLock();
	}
}
