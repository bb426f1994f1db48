using System;
using Caffeine.Jni;

namespace javax.lang.model.type {
  /// <summary>
  /// Java interface javax.lang.model.type.TypeVariable; TypeVariableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TypeVariable : global::javax.lang.model.type.ReferenceType {
    javax.lang.model.element.Element asElement();
    TypeMirror getLowerBound();
    TypeMirror getUpperBound();
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Object accept(TypeVisitor arg0, java.lang.Object arg1);
    TypeKind getKind();
  }
}
