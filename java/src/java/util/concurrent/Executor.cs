/*
 * Runs a Runnable command, leaving when and on which thread to the implementation.
 */
using java.lang;
namespace java.util.concurrent
{
	public interface Executor
	{
		void execute(java.lang.Runnable command);
	}
}
