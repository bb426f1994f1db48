/*
 * An immutable character sequence for element names. contentEquals compares its characters with
 * any CharSequence.
 */
using System;
using java.lang;
namespace javax.lang.model.element
{
	public interface Name : java.lang.CharSequence
	{
		bool equals(java.lang.Object arg0);
		int hashCode();
		bool contentEquals(java.lang.CharSequence arg0);
		java.lang.String toString();
		char charAt(int arg0);
		int length();
		java.lang.CharSequence subSequence(int arg0, int arg1);
	}
}
