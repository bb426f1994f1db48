/*
 * Declares the C# view of a Java variable element, such as a field or parameter, adding its
 * constant value alongside the Element members.
 */
using Caffeine.Jni;

namespace javax.lang.model.element {
  /// <summary>
  /// Java interface javax.lang.model.element.VariableElement; VariableElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface VariableElement : global::javax.lang.model.element.Element {
    /// <summary>
    /// The value is typed only as java.lang.Object, so callers convert it to the variable's actual
    /// type.
    /// </summary>
    java.lang.Object getConstantValue();
    bool equals(java.lang.Object arg0);
    int hashCode();
    java.util.Set getModifiers();
    java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0);
    Name getSimpleName();
    javax.lang.model.type.TypeMirror asType();
    java.lang.Object accept(ElementVisitor arg0, java.lang.Object arg1);
    ElementKind getKind();
    java.util.List getAnnotationMirrors();
    java.util.List getEnclosedElements();
    Element getEnclosingElement();
  }
}
