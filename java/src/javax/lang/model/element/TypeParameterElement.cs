/*
 * Declares the C# view of a Java type parameter element, adding its bounds and the generic element
 * that declares it alongside the Element members.
 */
using Caffeine.Jni;
using java.lang;
using java.lang.annotation;
using java.util;
using javax.lang.model;
using javax.lang.model.element;
using javax.lang.model.type;

namespace javax.lang.model.element {
  /// <summary>
  /// Java interface javax.lang.model.element.TypeParameterElement; TypeParameterElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TypeParameterElement : global::javax.lang.model.element.Element {
    List getBounds();
    Element getGenericElement();
    Element getEnclosingElement();
    /// <summary>
    /// Because java.lang is imported and System is not, Object here resolves to java.lang.Object.
    /// </summary>
    bool equals(Object arg0);
    int hashCode();
    Set getModifiers();
    Annotation getAnnotation(Class arg0);
    Name getSimpleName();
    TypeMirror asType();
    Object accept(ElementVisitor arg0, Object arg1);
    ElementKind getKind();
    List getAnnotationMirrors();
    List getEnclosedElements();
  }
}
