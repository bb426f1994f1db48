/*
 * Marker annotation with no elements, holding only the members every annotation shares.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws
{
	public interface Oneway : java.lang.annotation.Annotation
	{
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
