/*
 * Declares a set iterated in ascending order by its comparator, which is null for natural
 * ordering. It offers first, last and range views alongside the restated Set members.
 */
using System;
using System.Collections.Generic;
using java.lang;
namespace java.util
{
	public interface SortedSet : java.util.Set, java.util.Collection, java.lang.Iterable
	{
		java.lang.Object last();
		java.lang.Object first();
		java.util.Comparator comparator();
		/// <summary>
		/// headSet stops before toElement, while subSet and tailSet include their lower bound; for
		/// example, with 1, 2 and 3, subSet(1, 3) holds 1 and 2.
		/// </summary>
		java.util.SortedSet headSet(java.lang.Object toElement);
		java.util.SortedSet subSet(java.lang.Object fromElement,java.lang.Object toElement);
		java.util.SortedSet tailSet(java.lang.Object fromElement);
		bool add(java.lang.Object o);
		bool remove(java.lang.Object o);
		bool equals(java.lang.Object o);
		int hashCode();
		void clear();
		bool contains(java.lang.Object o);
		bool isEmpty();
		int size();
		java.lang.Object[] toArray();
		java.lang.Object[] toArray(java.lang.Object[] a);
		bool addAll(java.util.Collection c);
		java.util.Iterator iterator();
		bool containsAll(java.util.Collection c);
		bool removeAll(java.util.Collection c);
		bool retainAll(java.util.Collection c);
	}
}
