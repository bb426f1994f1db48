/*
 * Annotation members that name a web service, its port, namespace, endpoint interface and WSDL
 * location, each given as a java.lang.String.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws
{
	public interface WebService : java.lang.annotation.Annotation
	{
		java.lang.String name();
		java.lang.String targetNamespace();
		java.lang.String endpointInterface();
		java.lang.String portName();
		java.lang.String serviceName();
		java.lang.String wsdlLocation();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
