/*
 * Declares an index-ordered collection. It restates the Collection members next to the positional
 * ones, and one public method in an implementer satisfies both the restated and the inherited
 * declaration.
 */
using System;
using System.Collections.Generic;
using java.lang;
namespace java.util
{
	public interface List : java.util.Collection, java.lang.Iterable
	{
		bool add(java.lang.Object o);
		/// <summary>
		/// The add and remove overloads differ only in taking an int or a java.lang.Object. An int
		/// argument picks the positional form, and an object argument picks the element form.
		/// </summary>
		void add(int index, java.lang.Object element);
		bool remove(java.lang.Object o);
		java.lang.Object remove(int index);
		java.lang.Object get(int index);
		bool equals(java.lang.Object o);
		int hashCode();
		int indexOf(java.lang.Object o);
		void clear();
		bool contains(java.lang.Object o);
		bool isEmpty();
		int lastIndexOf(java.lang.Object o);
		int size();
		/// <summary>
		/// In the Java contract, subList spans from fromIndex inclusive to toIndex exclusive; for
		/// example, subList(1, 3) holds the elements at indexes 1 and 2.
		/// </summary>
		java.util.List subList(int fromIndex, int toIndex);
		java.lang.Object[] toArray();
		java.lang.Object[] toArray(java.lang.Object[] a);
		bool addAll(int index, java.util.Collection c);
		bool addAll(java.util.Collection c);
		java.util.Iterator iterator();
		java.lang.Object set(int index, java.lang.Object element);
		bool containsAll(java.util.Collection c);
		java.util.ListIterator listIterator();
		java.util.ListIterator listIterator(int index);
		bool removeAll(java.util.Collection c);
		bool retainAll(java.util.Collection c);
	}
}
