namespace javax.lang.model.type {
  using global::System;
  using global::Caffeine.Jni;
  /// <summary>
  /// Java interface javax.lang.model.type.ArrayType; ArrayTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ArrayType : global::javax.lang.model.type.ReferenceType {
    TypeMirror getComponentType();
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1);
    TypeKind getKind();
  }
}
