/*
 * Creates the Thread that will run a given Runnable.
 */
using java.lang;
namespace java.util.concurrent
{
	public interface ThreadFactory
	{
		java.lang.Thread newThread(java.lang.Runnable arg0);
	}
}
