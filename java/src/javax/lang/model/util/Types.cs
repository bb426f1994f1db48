/*
 * Gathers operations on type mirrors: subtype, assignability and sameness tests, erasure, capture,
 * boxing and unboxing, plus factories for array, declared, wildcard, null and no-type mirrors.
 * Parameters and results all use the interfaces of javax.lang.model.type and element, so a result
 * from one call can be passed straight into another.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.util {
  /// <summary>
  /// Java interface javax.lang.model.util.Types; TypesJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Types {
    /// <summary>
    /// contains, isAssignable and isSubtype are not symmetric, so swapping arg0 and arg1 can change
    /// the answer.
    /// </summary>
    bool contains(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1);
    bool isAssignable(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1);
    javax.lang.model.type.ArrayType getArrayType(javax.lang.model.type.TypeMirror arg0);
    javax.lang.model.type.PrimitiveType getPrimitiveType(javax.lang.model.type.TypeKind arg0);
    javax.lang.model.type.TypeMirror erasure(javax.lang.model.type.TypeMirror arg0);
    javax.lang.model.element.Element asElement(javax.lang.model.type.TypeMirror arg0);
    /// <summary>
    /// The type arguments come as a plain array rather than params, so callers build it themselves,
    /// using an empty one for no type arguments. The three-argument form also takes the containing
    /// DeclaredType first.
    /// </summary>
    javax.lang.model.type.DeclaredType getDeclaredType(javax.lang.model.type.DeclaredType arg0, javax.lang.model.element.TypeElement arg1, javax.lang.model.type.TypeMirror[] arg2);
    javax.lang.model.type.DeclaredType getDeclaredType(javax.lang.model.element.TypeElement arg0, javax.lang.model.type.TypeMirror[] arg1);
    javax.lang.model.type.TypeMirror asMemberOf(javax.lang.model.type.DeclaredType arg0, javax.lang.model.element.Element arg1);
    javax.lang.model.element.TypeElement boxedClass(javax.lang.model.type.PrimitiveType arg0);
    javax.lang.model.type.TypeMirror capture(javax.lang.model.type.TypeMirror arg0);
    java.util.List directSupertypes(javax.lang.model.type.TypeMirror arg0);
    javax.lang.model.type.NoType getNoType(javax.lang.model.type.TypeKind arg0);
    javax.lang.model.type.NullType getNullType();
    /// <summary>
    /// Either bound may be null, and passing both as null gives an unbounded wildcard.
    /// </summary>
    javax.lang.model.type.WildcardType getWildcardType(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1);
    bool isSameType(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1);
    bool isSubsignature(javax.lang.model.type.ExecutableType arg0, javax.lang.model.type.ExecutableType arg1);
    bool isSubtype(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1);
    javax.lang.model.type.PrimitiveType unboxedType(javax.lang.model.type.TypeMirror arg0);
  }
}
