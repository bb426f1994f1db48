/*
 * Wraps one annotation element value and passes it, with an extra argument, to an
 * AnnotationValueVisitor.
 */
using System;
using javax.lang.model.type;
namespace javax.lang.model.element
{
	public interface AnnotationValue
	{
		java.lang.String toString();
		java.lang.Object getValue();
		java.lang.Object accept(javax.lang.model.element.AnnotationValueVisitor arg0, java.lang.Object arg1);
	}
}
