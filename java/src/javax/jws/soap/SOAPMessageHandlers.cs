/*
 * Container annotation whose value holds an array of SOAPMessageHandler entries.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws.soap
{
	public interface SOAPMessageHandlers : java.lang.annotation.Annotation
	{
		javax.jws.soap.SOAPMessageHandler[] value();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
