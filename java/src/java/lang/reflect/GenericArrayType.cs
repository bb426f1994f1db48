using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang.reflect {
  /// <summary>
  /// Java interface java.lang.reflect.GenericArrayType; GenericArrayTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface GenericArrayType : global::java.lang.reflect.Type {
    Type getGenericComponentType();
  }
}
