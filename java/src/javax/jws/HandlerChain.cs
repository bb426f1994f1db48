/*
 * Annotation type that gives a handler chain file and name. annotationType returns the Class of
 * the annotation.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws
{
	public interface HandlerChain : java.lang.annotation.Annotation
	{
		java.lang.String name();
		java.lang.String file();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
