/*
 * Declares a character iterator that also reports attributes over runs of text. It restates the
 * CharacterIterator navigation methods, and one public method in an implementing class satisfies
 * both the restated and the inherited declaration.
 */
using System;
using java.lang;
using java.util;
namespace java.text
{
	public interface AttributedCharacterIterator : java.text.CharacterIterator, java.lang.Cloneable
	{
		java.util.Map getAttributes();
		java.lang.Object getAttribute(java.text.AttributedCharacterIterator_Attribute attribute);
		java.util.Set getAllAttributeKeys();
		/// <summary>
		/// Run bounds can be asked for all attributes, for one attribute, or for a set of them.
		/// </summary>
		int getRunLimit(java.util.Set attributes);
		int getRunLimit(java.text.AttributedCharacterIterator_Attribute attribute);
		int getRunLimit();
		int getRunStart();
		int getRunStart(java.text.AttributedCharacterIterator_Attribute attribute);
		int getRunStart(java.util.Set attributes);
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
