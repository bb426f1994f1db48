/*
 * Marks elements that can declare type parameters, such as generic types and methods;
 * getTypeParameters lists them in declaration order. The restated Element members hide the
 * inherited ones, and one public method in an implementer satisfies both.
 */
using System;
using System.Collections.Generic;
using java.lang.annotation;
using java.util;
using javax.lang.model.type;
namespace javax.lang.model.element
{
	public interface Parameterizable : javax.lang.model.element.Element
	{
		java.util.List getTypeParameters();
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
