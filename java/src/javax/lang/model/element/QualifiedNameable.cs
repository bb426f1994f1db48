/*
 * Marks elements that have a fully qualified name, such as packages and types, which
 * getQualifiedName returns. The restated Element members hide the inherited ones, and one public
 * method in an implementing class satisfies both interfaces.
 */
using System;
using System.Collections.Generic;
using java.lang.annotation;
using java.util;
using javax.lang.model.type;
namespace javax.lang.model.element
{
	public interface QualifiedNameable : javax.lang.model.element.Element
	{
		javax.lang.model.element.Name getQualifiedName();
		bool equals(java.lang.Object arg0);
		int hashCode();
		java.util.Set getModifiers();
		java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0);
		javax.lang.model.element.Name getSimpleName();
		javax.lang.model.type.TypeMirror asType();
		java.lang.Object accept(javax.lang.model.element.ElementVisitor arg0, java.lang.Object arg1);
		javax.lang.model.element.ElementKind getKind();
		java.util.List getAnnotationMirrors();
		java.util.List getEnclosedElements();
		javax.lang.model.element.Element getEnclosingElement();
	}
}
