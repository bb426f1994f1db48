/*
 * Declares the C# side of the Java Elements utility for inspecting program elements, with each
 * member matching a Java method's parameters and return type. Collection results are typed only as
 * java.util.List or java.util.Map, so the element types are not part of these signatures.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.util {
  /// <summary>
  /// Java interface javax.lang.model.util.Elements; ElementsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Elements {
    javax.lang.model.element.Name getName(java.lang.CharSequence arg0);
    /// <summary>
    /// The arguments follow the Java method's order: the overriding method, the method it may
    /// override, and the type in which the first method is taken as a member.
    /// </summary>
    bool overrides(javax.lang.model.element.ExecutableElement arg0, javax.lang.model.element.ExecutableElement arg1, javax.lang.model.element.TypeElement arg2);
    void printElements(java.io.Writer arg0, javax.lang.model.element.Element[] arg1);
    java.util.List getAllAnnotationMirrors(javax.lang.model.element.Element arg0);
    java.util.List getAllMembers(javax.lang.model.element.TypeElement arg0);
    javax.lang.model.element.Name getBinaryName(javax.lang.model.element.TypeElement arg0);
    java.lang.String getConstantExpression(java.lang.Object arg0);
    java.lang.String getDocComment(javax.lang.model.element.Element arg0);
    java.util.Map getElementValuesWithDefaults(javax.lang.model.element.AnnotationMirror arg0);
    javax.lang.model.element.PackageElement getPackageElement(java.lang.CharSequence arg0);
    javax.lang.model.element.PackageElement getPackageOf(javax.lang.model.element.Element arg0);
    javax.lang.model.element.TypeElement getTypeElement(java.lang.CharSequence arg0);
    bool hides(javax.lang.model.element.Element arg0, javax.lang.model.element.Element arg1);
    bool isDeprecated(javax.lang.model.element.Element arg0);
  }
}
