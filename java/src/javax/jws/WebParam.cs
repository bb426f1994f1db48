/*
 * Annotation members that map a parameter to a message part, with a mode enum and a header flag
 * that places the part in the message header.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws
{
	public interface WebParam : java.lang.annotation.Annotation
	{
		java.lang.String name();
		bool header();
		javax.jws.WebParam_Mode mode();
		java.lang.String targetNamespace();
		java.lang.String partName();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
