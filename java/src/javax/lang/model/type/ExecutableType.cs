/*
 * Describes the signature of a method, constructor or initializer as a TypeMirror, adding its
 * parameter, return, thrown and type-variable types to the TypeMirror members it redeclares.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.type {
  /// <summary>
  /// Java interface javax.lang.model.type.ExecutableType; ExecutableTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ExecutableType : global::javax.lang.model.type.TypeMirror {
    java.util.List getParameterTypes();
    javax.lang.model.type.TypeMirror getReturnType();
    java.util.List getThrownTypes();
    java.util.List getTypeVariables();
    /// <summary>
    /// These members repeat those of TypeMirror with identical signatures, so one public method in
    /// an implementing class satisfies both interfaces.
    /// </summary>
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1);
    javax.lang.model.type.TypeKind getKind();
  }
}
