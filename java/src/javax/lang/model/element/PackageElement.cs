/*
 * Models a package with a simple and a qualified name. isUnnamed marks the unnamed package, whose
 * names are empty.
 */
using System;
using System.Collections.Generic;
using java.lang.annotation;
using java.util;
using javax.lang.model.type;
namespace javax.lang.model.element
{
	public interface PackageElement : javax.lang.model.element.QualifiedNameable, javax.lang.model.element.Element
	{
		javax.lang.model.element.Name getSimpleName();
		javax.lang.model.element.Name getQualifiedName();
		bool isUnnamed();
		javax.lang.model.element.Element getEnclosingElement();
		/// <summary>
		/// The Element members restated here hide the inherited ones, and one public method in an
		/// implementer satisfies QualifiedNameable and Element together.
		/// </summary>
		bool equals(java.lang.Object arg0);
		int hashCode();
		java.util.Set getModifiers();
		java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0);
		javax.lang.model.type.TypeMirror asType();
		java.lang.Object accept(javax.lang.model.element.ElementVisitor arg0, java.lang.Object arg1);
		javax.lang.model.element.ElementKind getKind();
		java.util.List getAnnotationMirrors();
		java.util.List getEnclosedElements();
	}
}
