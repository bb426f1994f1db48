using System;
using Caffeine.Jni;
using Object = java.lang.Object;

namespace java.lang.reflect {
  /// <summary>
  /// Java interface java.lang.reflect.GenericDeclaration; GenericDeclarationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface GenericDeclaration {
    TypeVariable[] getTypeParameters();
  }
}
