/*
 * Declares the C# view of a Java declared type, such as a class or interface type, linking it to
 * its element, its enclosing type and its type arguments.
 */
using System;
using javax.lang.model.@type;

namespace javax.lang.model.type {
  /// <summary>
  /// Java interface javax.lang.model.type.DeclaredType; DeclaredTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DeclaredType : global::javax.lang.model.type.ReferenceType {
    javax.lang.model.element.Element asElement();
    javax.lang.model.type.TypeMirror getEnclosingType();
    /// <summary>
    /// Type arguments come back as an untyped java.util.List.
    /// </summary>
    java.util.List getTypeArguments();
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1);
    javax.lang.model.type.TypeKind getKind();
  }
}
