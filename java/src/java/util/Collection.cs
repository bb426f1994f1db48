/*
 * Declares the root collection contract over java.lang.Object elements. In the Java convention,
 * add and the bulk methods return bool to report whether the collection changed.
 */
using System;
using java.lang;
namespace java.util
{
	public interface Collection : java.lang.Iterable
	{
		bool add(java.lang.Object arg0);
		bool remove(java.lang.Object arg0);
		bool equals(java.lang.Object arg0);
		int hashCode();
		void clear();
		bool contains(java.lang.Object arg0);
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
