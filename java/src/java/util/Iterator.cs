/*
 * Declares forward iteration with removal. Extending IDisposable also requires implementers to
 * provide Dispose.
 */
using System;
namespace java.util
{
	public interface Iterator : IDisposable
	{
		void remove();
		bool hasNext();
		java.lang.Object next();
	}
}
