/*
 * Models a wildcard type argument, exposing its two possible bounds alongside the TypeMirror
 * members it redeclares.
 */
using System;
using javax.lang.model.@type;

namespace javax.lang.model.type {
  /// <summary>
  /// Java interface javax.lang.model.type.WildcardType; WildcardTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface WildcardType : global::javax.lang.model.type.TypeMirror {
    /// <summary>
    /// A wildcard has at most one bound, so at most one of these returns non-null, and both return
    /// null for a bare ?.
    /// </summary>
    javax.lang.model.type.TypeMirror getExtendsBound();
    javax.lang.model.type.TypeMirror getSuperBound();
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1);
    javax.lang.model.type.TypeKind getKind();
  }
}
