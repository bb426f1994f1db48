using System;
using Caffeine.Jni;

namespace java.security.spec {
  /// <summary>
  /// Java interface java.security.spec.KeySpec; KeySpecJNIImpl wraps objects that implement it.
  /// </summary>
  public interface KeySpec {
  }
}
