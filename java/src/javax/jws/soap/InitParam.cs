/*
 * Annotation members holding one name and value pair, used as an entry of
 * SOAPMessageHandler.initParams.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws.soap
{
	public interface InitParam : java.lang.annotation.Annotation
	{
		java.lang.String name();
		java.lang.String value();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
