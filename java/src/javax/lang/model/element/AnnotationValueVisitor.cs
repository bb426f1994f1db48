/*
 * Visitor over annotation values. AnnotationValue.accept calls the visit method that matches the
 * kind of the value, passing the caller's extra argument through and returning the visitor's
 * result.
 */
using System;
using System.Collections.Generic;
using java.util;
using javax.lang.model.type;
namespace javax.lang.model.element
{
	public interface AnnotationValueVisitor
	{
		java.lang.Object visit(javax.lang.model.element.AnnotationValue arg0, java.lang.Object arg1);
		/// <summary>
		/// In the Java contract, the one-argument visit passes null as the extra argument.
		/// </summary>
		java.lang.Object visit(javax.lang.model.element.AnnotationValue arg0);
		/// <summary>
		/// visitUnknown handles value kinds that this interface has no method for.
		/// </summary>
		java.lang.Object visitUnknown(javax.lang.model.element.AnnotationValue arg0, java.lang.Object arg1);
		java.lang.Object visitAnnotation(javax.lang.model.element.AnnotationMirror arg0, java.lang.Object arg1);
		/// <summary>
		/// Array values arrive as a java.util.List of AnnotationValue entries, and each entry can
		/// be visited in turn.
		/// </summary>
		java.lang.Object visitArray(java.util.List arg0, java.lang.Object arg1);
		java.lang.Object visitBoolean(bool arg0, java.lang.Object arg1);
		java.lang.Object visitByte(byte arg0, java.lang.Object arg1);
		java.lang.Object visitChar(char arg0, java.lang.Object arg1);
		java.lang.Object visitDouble(double arg0, java.lang.Object arg1);
		java.lang.Object visitEnumConstant(javax.lang.model.element.VariableElement arg0, java.lang.Object arg1);
		java.lang.Object visitFloat(float arg0, java.lang.Object arg1);
		java.lang.Object visitInt(int arg0, java.lang.Object arg1);
		java.lang.Object visitLong(long arg0, java.lang.Object arg1);
		java.lang.Object visitShort(short arg0, java.lang.Object arg1);
		java.lang.Object visitString(java.lang.String arg0, java.lang.Object arg1);
		java.lang.Object visitType(javax.lang.model.type.TypeMirror arg0, java.lang.Object arg1);
	}
}
