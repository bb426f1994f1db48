namespace javax.lang.model.type {
  /// <summary>
  /// Java interface javax.lang.model.type.ErrorType; ErrorTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ErrorType : global::javax.lang.model.type.DeclaredType {
    javax.lang.model.element.Element asElement();
    TypeMirror getEnclosingType();
    global::java.util.List getTypeArguments();
    bool equals(global::java.lang.Object arg0);
    global::java.lang.String toString();
    int hashCode();
    global::java.lang.Object accept(TypeVisitor arg0, global::java.lang.Object arg1);
    TypeKind getKind();
  }
}
