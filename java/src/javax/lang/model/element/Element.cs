/*
 * Models a program element such as a package, type, method or variable, giving its kind, name,
 * modifiers, annotations, enclosing element and enclosed elements. accept passes the element to an
 * ElementVisitor.
 */
using System;
using System.Collections.Generic;
using java.lang.annotation;
using javax.lang.model.type;
namespace javax.lang.model.element
{
	public interface Element
	{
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
