namespace javax.lang.model.type {
  /// <summary>
  /// Java interface javax.lang.model.type.PrimitiveType; PrimitiveTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface PrimitiveType : global::javax.lang.model.type.TypeMirror {
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Object accept(TypeVisitor arg0, java.lang.Object arg1);
    TypeKind getKind();
  }
}
