/*
 * Receives a notification from an Observable, together with an optional argument object.
 */
using System;
namespace java.util
{
	public interface Observer
	{
		void update(java.util.Observable arg0, java.lang.Object arg1);
	}
}
