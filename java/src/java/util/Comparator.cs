/*
 * Compares two objects, returning a negative, zero or positive int.
 */
using System;
namespace java.util
{
	public interface Comparator
	{
		bool equals(java.lang.Object arg);
		int compare(java.lang.Object arg0, java.lang.Object arg1);
	}
}
