/*
 * Annotation members that shape a web service operation: its action, its operation name, and
 * whether it is excluded.
 */
using System;
using java.lang;
using java.lang.annotation;
namespace javax.jws
{
	public interface WebMethod : java.lang.annotation.Annotation
	{
		java.lang.String action();
		bool exclude();
		java.lang.String operationName();
		bool equals(java.lang.Object arg0);
		java.lang.String toString();
		int hashCode();
		java.lang.Class annotationType();
	}
}
