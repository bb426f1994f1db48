/*
 * Annotation members that choose the SOAP binding through three enum-typed settings: style, use
 * and parameter style.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws.soap
{
	public interface SOAPBinding : java.lang.annotation.Annotation
	{
		javax.jws.soap.SOAPBinding_Style style();
		javax.jws.soap.SOAPBinding_Use use();
		javax.jws.soap.SOAPBinding_ParameterStyle parameterStyle();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
