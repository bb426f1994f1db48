using System;
using Caffeine.Jni;

namespace java.rmi.activation {
  /// <summary>
  /// Java interface java.rmi.activation.Activator; ActivatorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Activator {
    MarshalledObject activate(ActivationID arg0, bool arg1);
  }
}
