/*
 * Declares the C# counterpart of the Java TypeVisitor interface: one method per kind of type
 * mirror, each taking the mirror plus an extra Object argument and returning an Object.
 * UnionType's accept method takes an implementation of this interface together with that extra
 * Object.
 */
namespace javax.lang.model.type {
  using Caffeine.Jni;
  using global::java.lang;
  /// <summary>
  /// Java interface javax.lang.model.type.TypeVisitor; TypeVisitorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TypeVisitor {
    /// <summary>
    /// Accepts any TypeMirror rather than a specific subtype, with the extra Object passed beside
    /// it.
    /// </summary>
    global::java.lang.@Object visit(global::javax.lang.model.type.TypeMirror arg0, global::java.lang.@Object arg1);
    /// <summary>
    /// This overload has no extra Object parameter, so callers that need to pass data must use the
    /// two-argument form.
    /// </summary>
    global::java.lang.@Object visit(global::javax.lang.model.type.TypeMirror arg0);
    /// <summary>
    /// Like visit, it takes the general TypeMirror rather than one of the specific mirror
    /// interfaces used by the methods below.
    /// </summary>
    global::java.lang.@Object visitUnknown(global::javax.lang.model.type.TypeMirror arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitArray(global::javax.lang.model.type.ArrayType arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitExecutable(global::javax.lang.model.type.ExecutableType arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitDeclared(global::javax.lang.model.type.DeclaredType arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitError(global::javax.lang.model.type.ErrorType arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitNoType(global::javax.lang.model.type.NoType arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitNull(global::javax.lang.model.type.NullType arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitPrimitive(global::javax.lang.model.type.PrimitiveType arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitTypeVariable(global::javax.lang.model.type.TypeVariable arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitUnion(global::javax.lang.model.type.UnionType arg0, global::java.lang.@Object arg1);
    global::java.lang.@Object visitWildcard(global::javax.lang.model.type.WildcardType arg0, global::java.lang.@Object arg1);
  }
}
