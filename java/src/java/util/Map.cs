/*
 * Declares a key-to-value mapping over java.lang.Object. keySet, values and entrySet expose views
 * of the map, and put and remove return the previous value, or null when the key was absent.
 */
using System;
namespace java.util
{
	public interface Map
	{
		java.lang.Object remove(java.lang.Object key);
		java.lang.Object get(java.lang.Object key);
		java.lang.Object put(java.lang.Object key,java.lang.Object value);
		bool equals(java.lang.Object arg0);
		java.util.Collection values();
		int hashCode();
		void clear();
		bool isEmpty();
		int size();
		java.util.Set entrySet();
		void putAll(java.util.Map m);
		java.util.Set keySet();
		bool containsKey(java.lang.Object key);
		bool containsValue(java.lang.Object value);
	}
}
