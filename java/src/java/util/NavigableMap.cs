/*
 * Declares a sorted map with nearest-key search and range views. It restates the SortedMap and Map
 * members, and one public method in an implementer satisfies the restated and inherited
 * declarations together.
 */
using System;
using java.lang;
namespace java.util
{
	public interface NavigableMap : java.util.SortedMap, java.util.Map
	{
		java.util.Map_Entry firstEntry();
		/// <summary>
		/// The bool overloads of headMap, subMap and tailMap choose whether each bound is included.
		/// The SortedMap forms without flags include the lower bound and exclude the upper bound.
		/// </summary>
		java.util.NavigableMap headMap(java.lang.Object toKey,bool inclusive);
		java.util.SortedMap headMap(java.lang.Object toKey);
		java.util.SortedMap subMap(java.lang.Object fromKey,java.lang.Object toKey);
		java.util.NavigableMap subMap(java.lang.Object fromKey,bool fromInclusive,java.lang.Object toKey,bool toInclusive);
		java.util.SortedMap tailMap(java.lang.Object fromKey);
		java.util.NavigableMap tailMap(java.lang.Object fromKey,bool inclusive);
		/// <summary>
		/// ceiling and floor give the least key not below, and the greatest key not above, the
		/// argument; higher and lower are the strict versions. For example, with keys 10 and 20,
		/// ceilingKey(15) is 20, floorKey(15) is 10, and higherKey(20) finds none and gives null.
		/// </summary>
		java.util.Map_Entry ceilingEntry(java.lang.Object key);
		java.lang.Object ceilingKey(java.lang.Object key);
		java.util.NavigableSet descendingKeySet();
		java.util.NavigableMap descendingMap();
		java.util.Map_Entry floorEntry(java.lang.Object key);
		java.lang.Object floorKey(java.lang.Object key);
		java.util.Map_Entry higherEntry(java.lang.Object key);
		java.lang.Object higherKey(java.lang.Object key);
		java.util.Map_Entry lastEntry();
		java.util.Map_Entry lowerEntry(java.lang.Object key);
		java.lang.Object lowerKey(java.lang.Object key);
		java.util.NavigableSet navigableKeySet();
		java.util.Map_Entry pollFirstEntry();
		java.util.Map_Entry pollLastEntry();
		java.util.Collection values();
		java.util.Set entrySet();
		java.util.Set keySet();
		java.util.Comparator comparator();
		java.lang.Object firstKey();
		java.lang.Object lastKey();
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
