/*
 * Declares a sorted set with nearest-element search and bounded subsets. It restates the
 * SortedSet, Set and Collection members, and a single public method in an implementer satisfies
 * each restated and inherited declaration.
 */
using System;
using System.Collections.Generic;
using java.lang;
namespace java.util
{
	public interface NavigableSet : java.util.SortedSet, java.util.Set, java.util.Collection, java.lang.Iterable
	{
		java.util.Iterator iterator();
		/// <summary>
		/// floor, lower, ceiling and higher mirror the key searches of NavigableMap. For example,
		/// with elements 3 and 7, floor(5) is 3, ceiling(5) is 7, and lower(3) finds nothing.
		/// </summary>
		java.lang.Object floor(java.lang.Object e);
		java.util.Iterator descendingIterator();
		/// <summary>
		/// pollFirst and pollLast remove the element they return.
		/// </summary>
		java.lang.Object pollFirst();
		java.lang.Object pollLast();
		/// <summary>
		/// The inclusive flags apply to each bound separately. The overloads without flags keep the
		/// lower bound and drop the upper bound.
		/// </summary>
		java.util.NavigableSet headSet(java.lang.Object to,bool inclusive);
		java.util.SortedSet headSet(java.lang.Object to);
		java.util.NavigableSet subSet(java.lang.Object from,bool fromInclusive,java.lang.Object to,bool toInclusive);
		java.util.SortedSet subSet(java.lang.Object from,java.lang.Object to);
		java.util.NavigableSet tailSet(java.lang.Object from,bool inclusive);
		java.util.SortedSet tailSet(java.lang.Object from);
		java.lang.Object lower(java.lang.Object e);
		java.lang.Object ceiling(java.lang.Object e);
		java.util.NavigableSet descendingSet();
		java.lang.Object higher(java.lang.Object e);
		java.lang.Object last();
		java.lang.Object first();
		java.util.Comparator comparator();
		bool add(java.lang.Object e);
		bool remove(java.lang.Object o);
		bool equals(java.lang.Object arg0);
		int hashCode();
		void clear();
		bool contains(java.lang.Object o);
		bool isEmpty();
		int size();
		java.lang.Object[] toArray();
		java.lang.Object[] toArray(java.lang.Object[] arg0);
		bool addAll(java.util.Collection arg0);
		bool containsAll(java.util.Collection arg0);
		bool removeAll(java.util.Collection arg0);
		bool retainAll(java.util.Collection arg0);
	}
}
