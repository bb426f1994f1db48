/*
 * Declares a queue whose producers and consumers can block. put and take wait without limit, the
 * timed offer and poll wait for a long amount in the given TimeUnit, and remainingCapacity reports
 * how many more elements fit.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using java.lang;
namespace java.util.concurrent
{
	public interface BlockingQueue : java.util.Queue, java.util.Collection, java.lang.Iterable
	{
		bool add(java.lang.Object o);
		bool remove(java.lang.Object o);
		void put(java.lang.Object e);
		bool contains(java.lang.Object o);
		/// <summary>
		/// When the wait runs out, the timed poll returns null and the timed offer returns false.
		/// </summary>
		java.lang.Object poll(long arg0,java.util.concurrent.TimeUnit arg1);
		bool offer(java.lang.Object e);
		bool offer(java.lang.Object e,long arg1,java.util.concurrent.TimeUnit arg2);
		java.lang.Object take();
		int drainTo(java.util.Collection arg0);
		int drainTo(java.util.Collection arg0,int arg1);
		int remainingCapacity();
		java.lang.Object remove();
		java.lang.Object poll();
		java.lang.Object peek();
		java.lang.Object element();
		bool equals(java.lang.Object arg0);
		int hashCode();
		void clear();
		bool isEmpty();
		int size();
		java.lang.Object[] toArray();
		java.lang.Object[] toArray(java.lang.Object[] arg0);
		bool addAll(java.util.Collection arg0);
		java.util.Iterator iterator();
		bool containsAll(java.util.Collection arg0);
		bool removeAll(java.util.Collection arg0);
		bool retainAll(java.util.Collection arg0);
	}
}
