/*
 * Declares the C# view of a Java type element, adding its superclass, interfaces, type parameters
 * and nesting kind alongside the members of Element, Parameterizable and QualifiedNameable.
 */
using System;
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace javax.lang.model.element {
  /// <summary>
  /// Java interface javax.lang.model.element.TypeElement; TypeElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TypeElement : global::javax.lang.model.element.Element, global::javax.lang.model.element.Parameterizable, global::javax.lang.model.element.QualifiedNameable {
    javax.lang.model.type.TypeMirror getSuperclass();
    /// <summary>
    /// These lists are untyped, so the element type is not stated in the signature.
    /// </summary>
    java.util.List getInterfaces();
    Name getSimpleName();
    java.util.List getTypeParameters();
    Name getQualifiedName();
    NestingKind getNestingKind();
    java.util.List getEnclosedElements();
    Element getEnclosingElement();
    /// <summary>
    /// Java's lowercase names are kept, so these are separate members from C#'s Equals and
    /// GetHashCode.
    /// </summary>
    bool equals(java.lang.Object arg0);
    int hashCode();
    java.util.Set getModifiers();
    java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0);
    javax.lang.model.type.TypeMirror asType();
    java.lang.Object accept(ElementVisitor arg0, java.lang.Object arg1);
    ElementKind getKind();
    java.util.List getAnnotationMirrors();
  }
}
