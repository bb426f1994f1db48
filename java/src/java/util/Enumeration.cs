/*
 * Declares the older two-method iteration contract, which has no removal.
 */
using System;
namespace java.util
{
	public interface Enumeration
	{
		bool hasMoreElements();
		java.lang.Object nextElement();
	}
}
