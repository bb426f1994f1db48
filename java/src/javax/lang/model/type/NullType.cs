using System;
using Caffeine.Jni;

namespace javax.lang.model.type {
  /// <summary>
  /// Java interface javax.lang.model.type.NullType; NullTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NullType : global::javax.lang.model.type.ReferenceType {
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1);
    javax.lang.model.type.TypeKind getKind();
  }
}
