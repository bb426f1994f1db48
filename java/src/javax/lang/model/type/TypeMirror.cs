namespace javax.lang.model.type {
  using System;
  /// <summary>
  /// Java interface javax.lang.model.type.TypeMirror; TypeMirrorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TypeMirror {
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Object accept(TypeVisitor arg0, java.lang.Object arg1);
    TypeKind getKind();
  }
}
