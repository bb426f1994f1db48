/*
 * An object with a remaining delay, read in a requested TimeUnit and ordered by compareTo.
 */
using System;
using java.lang;
namespace java.util.concurrent
{
	public interface Delayed : java.lang.Comparable
	{
		long getDelay(java.util.concurrent.TimeUnit arg0);
		int compareTo(java.lang.Object arg0);
	}
}
