/*
 * Models a method, constructor or initializer. It adds the return type, parameters, thrown types,
 * type parameters and varargs flag to the restated Element members, which one public method in an
 * implementer satisfies alongside the inherited ones.
 */
using System;
using System.Collections.Generic;
using java.lang.annotation;
using java.util;
using javax.lang.model.type;
namespace javax.lang.model.element
{
	public interface ExecutableElement : javax.lang.model.element.Parameterizable, javax.lang.model.element.Element
	{
		javax.lang.model.type.TypeMirror getReturnType();
		javax.lang.model.element.Name getSimpleName();
		java.util.List getTypeParameters();
		/// <summary>
		/// getDefaultValue applies to the elements of an annotation type and is null when there is
		/// no default.
		/// </summary>
		javax.lang.model.element.AnnotationValue getDefaultValue();
		bool isVarArgs();
		java.util.List getParameters();
		java.util.List getThrownTypes();
		bool equals(java.lang.Object arg0);
		int hashCode();
		java.util.Set getModifiers();
		java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0);
		javax.lang.model.type.TypeMirror asType();
		java.lang.Object accept(javax.lang.model.element.ElementVisitor arg0, java.lang.Object arg1);
		javax.lang.model.element.ElementKind getKind();
		java.util.List getAnnotationMirrors();
		java.util.List getEnclosedElements();
		javax.lang.model.element.Element getEnclosingElement();
	}
}
