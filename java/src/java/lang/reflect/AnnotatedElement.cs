using System;
using Caffeine.Jni;
using java.lang.reflect;

namespace java.lang.reflect {
  /// <summary>
  /// Java interface java.lang.reflect.AnnotatedElement; AnnotatedElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AnnotatedElement {
    global::java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0);
    global::java.lang.annotation.Annotation[] getAnnotations();
    global::java.lang.annotation.Annotation[] getDeclaredAnnotations();
    bool isAnnotationPresent(java.lang.Class arg0);
  }
}
