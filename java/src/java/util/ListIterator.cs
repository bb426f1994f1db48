/*
 * Extends Iterator with backward movement, index queries, and set and add in place during
 * traversal.
 */
using System;
namespace java.util
{
	public interface ListIterator : java.util.Iterator
	{
		void add(java.lang.Object o);
		void remove();
		bool hasNext();
		java.lang.Object next();
		void set(java.lang.Object o);
		bool hasPrevious();
		int nextIndex();
		java.lang.Object previous();
		int previousIndex();
	}
}
