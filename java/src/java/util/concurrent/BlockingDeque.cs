/*
 * Declares a deque whose callers can wait for space or for elements. It combines BlockingQueue and
 * Deque and restates both member sets, and one public method in an implementer satisfies every
 * restated and inherited declaration. Each end has four styles of insertion and removal: throwing
 * (add, remove), returning a status (offer, poll), blocking without limit (put, take), and waiting
 * up to a timeout given as a long with a TimeUnit.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using java.lang;
namespace java.util.concurrent
{
	public interface BlockingDeque : java.util.concurrent.BlockingQueue, java.util.Deque, java.util.Queue, java.util.Collection, java.lang.Iterable
	{
		bool add(java.lang.Object e);
		java.lang.Object remove();
		bool remove(java.lang.Object o);
		/// <summary>
		/// The queue forms act at fixed ends: put inserts at the tail, take and poll remove from
		/// the head, and push inserts at the head.
		/// </summary>
		void put(java.lang.Object e);
		bool contains(java.lang.Object o);
		int size();
		java.util.Iterator iterator();
		void push(java.lang.Object e);
		java.lang.Object poll(long arg0,java.util.concurrent.TimeUnit arg1);
		java.lang.Object poll();
		java.lang.Object peek();
		void addFirst(java.lang.Object e);
		void addLast(java.lang.Object e);
		java.lang.Object element();
		bool offer(java.lang.Object e);
		bool offer(java.lang.Object e,long arg1,java.util.concurrent.TimeUnit arg2);
		bool offerFirst(java.lang.Object e,long arg1,java.util.concurrent.TimeUnit arg2);
		bool offerFirst(java.lang.Object e);
		bool offerLast(java.lang.Object e);
		bool offerLast(java.lang.Object e,long arg1,java.util.concurrent.TimeUnit arg2);
		java.lang.Object pollFirst(long arg0,java.util.concurrent.TimeUnit arg1);
		java.lang.Object pollLast(long arg0,java.util.concurrent.TimeUnit arg1);
		bool removeFirstOccurrence(java.lang.Object o);
		bool removeLastOccurrence(java.lang.Object o);
		java.lang.Object take();
		void putFirst(java.lang.Object e);
		void putLast(java.lang.Object e);
		java.lang.Object takeFirst();
		java.lang.Object takeLast();
		/// <summary>
		/// drainTo moves the available elements into the given collection and returns how many
		/// moved; in the second overload, the int caps that count.
		/// </summary>
		int drainTo(java.util.Collection arg0);
		int drainTo(java.util.Collection arg0,int arg1);
		int remainingCapacity();
		bool equals(java.lang.Object arg0);
		int hashCode();
		void clear();
		bool isEmpty();
		java.lang.Object[] toArray();
		java.lang.Object[] toArray(java.lang.Object[] arg0);
		bool addAll(java.util.Collection arg0);
		bool containsAll(java.util.Collection arg0);
		bool removeAll(java.util.Collection arg0);
		bool retainAll(java.util.Collection arg0);
		java.lang.Object pop();
		java.util.Iterator descendingIterator();
		java.lang.Object getFirst();
		java.lang.Object getLast();
		java.lang.Object peekFirst();
		java.lang.Object peekLast();
		java.lang.Object pollFirst();
		java.lang.Object pollLast();
		java.lang.Object removeFirst();
		java.lang.Object removeLast();
	}
}
