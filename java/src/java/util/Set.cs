/*
 * Declares a collection without duplicate elements, and add returns false when the element is
 * already present. It restates each Collection member, and one public method in an implementer
 * satisfies both declarations.
 */
using System;
using java.lang;
namespace java.util
{
	public interface Set : java.util.Collection, java.lang.Iterable
	{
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
