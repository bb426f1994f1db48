namespace javax.lang.model.type {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.lang.model.type.UnionType; UnionTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface UnionType : global::javax.lang.model.type.TypeMirror {
    global::java.util.List getAlternatives();
    bool equals(global::java.lang.@Object arg0);
    global::java.lang.@String toString();
    int hashCode();
    global::java.lang.@Object accept(global::javax.lang.model.type.TypeVisitor arg0, global::java.lang.@Object arg1);
    global::javax.lang.model.type.TypeKind getKind();
  }
}
