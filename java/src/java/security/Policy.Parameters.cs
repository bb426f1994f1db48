using System;
using Caffeine.Jni;

namespace java.security {
  public partial class Policy {
  /// <summary>
  /// Java interface java.security.Policy.Parameters; ParametersJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Parameters {
  }
  }
}
