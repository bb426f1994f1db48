/*
 * Visitor over program elements. Element.accept calls the method for the element's kind, passing
 * an extra argument through and returning the result.
 */
using System;
namespace javax.lang.model.element
{
	public interface ElementVisitor
	{
		java.lang.Object visit(javax.lang.model.element.Element arg0, java.lang.Object arg1);
		java.lang.Object visit(javax.lang.model.element.Element arg0);
		/// <summary>
		/// visitUnknown covers element kinds that have no method of their own, and the one-argument
		/// visit passes null as the extra value.
		/// </summary>
		java.lang.Object visitUnknown(javax.lang.model.element.Element arg0, java.lang.Object arg1);
		java.lang.Object visitType(javax.lang.model.element.TypeElement arg0, java.lang.Object arg1);
		java.lang.Object visitExecutable(javax.lang.model.element.ExecutableElement arg0, java.lang.Object arg1);
		java.lang.Object visitPackage(javax.lang.model.element.PackageElement arg0, java.lang.Object arg1);
		java.lang.Object visitTypeParameter(javax.lang.model.element.TypeParameterElement arg0, java.lang.Object arg1);
		java.lang.Object visitVariable(javax.lang.model.element.VariableElement arg0, java.lang.Object arg1);
	}
}
