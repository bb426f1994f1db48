/*
 * Declares two-way iteration over a character range with a current index, bounded by getBeginIndex
 * and getEndIndex.
 */
using System;
using java.lang;
namespace java.text
{
	public interface CharacterIterator : java.lang.Cloneable
	{
		java.lang.Object clone();
		char next();
		char previous();
		char current();
		int getIndex();
		char last();
		char first();
		int getBeginIndex();
		int getEndIndex();
		char setIndex(int location);
	}
}
