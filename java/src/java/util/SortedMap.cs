/*
 * Declares a map kept in order by its comparator, which is null for natural ordering. It offers
 * first and last keys and range views.
 */
using System;
using java.lang;
namespace java.util
{
	public interface SortedMap : java.util.Map
	{
		java.util.Collection values();
		java.util.Set entrySet();
		java.util.Set keySet();
		java.util.Comparator comparator();
		java.lang.Object firstKey();
		/// <summary>
		/// headMap excludes toKey, tailMap includes fromKey, and subMap spans from fromKey
		/// inclusive to toKey exclusive.
		/// </summary>
		java.util.SortedMap headMap(java.lang.Object toKey);
		java.lang.Object lastKey();
		java.util.SortedMap subMap(java.lang.Object fromKey,java.lang.Object toKey);
		java.util.SortedMap tailMap(java.lang.Object fromKey);
		java.lang.Object remove(java.lang.Object key);
		java.lang.Object get(java.lang.Object key);
		java.lang.Object put(java.lang.Object key,java.lang.Object value);
		bool equals(java.lang.Object arg0);
		int hashCode();
		void clear();
		bool isEmpty();
		int size();
		void putAll(java.util.Map m);
		bool containsKey(java.lang.Object key);
		bool containsValue(java.lang.Object value);
	}
}
