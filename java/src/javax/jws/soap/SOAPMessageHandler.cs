/*
 * Annotation members that describe one SOAP handler by name and class name, with its init
 * parameters, headers and roles as arrays.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws.soap
{
	public interface SOAPMessageHandler : java.lang.annotation.Annotation
	{
		java.lang.String name();
		java.lang.String className();
		javax.jws.soap.InitParam[] initParams();
		java.lang.String[] headers();
		java.lang.String[] roles();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
