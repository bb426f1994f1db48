/*
 * Annotation members that map a return value to a message part, like WebParam but with no mode.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws
{
	public interface WebResult : java.lang.annotation.Annotation
	{
		java.lang.String name();
		bool header();
		java.lang.String targetNamespace();
		java.lang.String partName();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
