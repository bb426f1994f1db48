using System;
using Caffeine.Jni;

namespace java.rmi.activation {
  /// <summary>
  /// Java interface java.rmi.activation.ActivationMonitor; ActivationMonitorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ActivationMonitor {
    void activeObject(java.rmi.activation.ActivationID arg0, java.rmi.MarshalledObject arg1);
    void inactiveObject(java.rmi.activation.ActivationID arg0);
    void inactiveGroup(java.rmi.activation.ActivationGroupID arg0, long arg1);
  }
}
