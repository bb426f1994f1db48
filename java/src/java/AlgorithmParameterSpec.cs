using System;
using Caffeine.Jni;

namespace java.security.spec {
  /// <summary>
  /// Java interface java.security.spec.AlgorithmParameterSpec; AlgorithmParameterSpecJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AlgorithmParameterSpec {
  }
}
