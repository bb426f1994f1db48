using System;
using java.rmi.activation;

namespace java.rmi.activation {
  /// <summary>
  /// Java interface java.rmi.activation.ActivationInstantiator; ActivationInstantiatorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ActivationInstantiator {
    global::java.rmi.MarshalledObject newInstance(global::java.rmi.activation.ActivationID arg0, global::java.rmi.activation.ActivationDesc arg1);
  }
}
