namespace javax.security.auth.login {
  using System;
  using System.Diagnostics.CodeAnalysis;
  using Caffeine.Jni;
  public partial class Configuration {
  /// <summary>
  /// Java interface javax.security.auth.login.Configuration.Parameters; ParametersJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Parameters {
  }
  }
}
