/*
 * Declares a blocking queue in which producers can hand an element straight to a consumer. It
 * restates the BlockingQueue members, and one public method in an implementer satisfies each
 * restated and inherited declaration.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using java.lang;
namespace java.util.concurrent
{
	public interface TransferQueue : java.util.concurrent.BlockingQueue, java.util.Queue, java.util.Collection, java.lang.Iterable
	{
		/// <summary>
		/// transfer waits until a consumer receives the element. tryTransfer succeeds only if a
		/// consumer is already waiting, or in the timed overload appears before the timeout;
		/// otherwise it returns false and does not keep the element.
		/// </summary>
		void transfer(java.lang.Object e);
		/// <summary>
		/// The count of waiting consumers is an estimate that can change at any moment.
		/// </summary>
		int getWaitingConsumerCount();
		bool hasWaitingConsumer();
		bool tryTransfer(java.lang.Object e);
		bool tryTransfer(java.lang.Object arg0,long arg1,java.util.concurrent.TimeUnit arg2);
		bool add(java.lang.Object o);
		bool remove(java.lang.Object o);
		void put(java.lang.Object e);
		bool contains(java.lang.Object o);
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
