/*
 * A task whose call method returns a result object for executors to run.
 */
using System;
namespace java.util.concurrent
{
	public interface Callable
	{
		java.lang.Object call();
	}
}
