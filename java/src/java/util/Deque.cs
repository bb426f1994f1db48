/*
 * Declares a double-ended queue over java.lang.Object. It restates the Queue and Collection
 * members; the restated members hide the inherited ones, and a single public method in an
 * implementer still satisfies every declaration. Operations come in pairs for both ends. In the
 * Java contract, the add, remove and get forms throw on failure, while the offer, poll and peek
 * forms return false or null instead.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using java.lang;
namespace java.util
{
	public interface Deque : java.util.Queue, java.util.Collection, java.lang.Iterable
	{
		bool add(java.lang.Object e);
		java.lang.Object remove();
		bool remove(java.lang.Object o);
		bool contains(java.lang.Object o);
		int size();
		java.util.Iterator iterator();
		/// <summary>
		/// push and pop act on the front, so the deque can serve as a stack.
		/// </summary>
		java.lang.Object pop();
		void push(java.lang.Object e);
		java.lang.Object poll();
		java.lang.Object peek();
		void addFirst(java.lang.Object e);
		void addLast(java.lang.Object e);
		java.util.Iterator descendingIterator();
		java.lang.Object element();
		java.lang.Object getFirst();
		java.lang.Object getLast();
		bool offer(java.lang.Object e);
		bool offerFirst(java.lang.Object e);
		bool offerLast(java.lang.Object e);
		java.lang.Object peekFirst();
		java.lang.Object peekLast();
		java.lang.Object pollFirst();
		java.lang.Object pollLast();
		java.lang.Object removeFirst();
		bool removeFirstOccurrence(java.lang.Object o);
		java.lang.Object removeLast();
		bool removeLastOccurrence(java.lang.Object o);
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
	}
}
