/*
 * Declares one key-value pair as returned through Map.entrySet, with a writable value.
 */
using System;
namespace java.util
{
	public interface Map_Entry
	{
		java.lang.Object getValue();
		java.lang.Object setValue(java.lang.Object value);
		bool equals(java.lang.Object arg0);
		int hashCode();
		java.lang.Object getKey();
	}
}
