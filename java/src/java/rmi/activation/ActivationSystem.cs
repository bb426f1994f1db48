/*
 * Registers, looks up, replaces and removes activation groups and objects, and records when a
 * group becomes active. Each set call returns the descriptor it replaced.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.activation {
  /// <summary>
  /// Java interface java.rmi.activation.ActivationSystem; ActivationSystemJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ActivationSystem {
    void shutdown();
    ActivationID registerObject(ActivationDesc arg0);
    void unregisterObject(ActivationID arg0);
    /// <summary>
    /// The returned monitor is where the group later reports objects, and itself, becoming
    /// inactive.
    /// </summary>
    ActivationMonitor activeGroup(ActivationGroupID arg0, ActivationInstantiator arg1, long arg2);
    ActivationDesc getActivationDesc(ActivationID arg0);
    ActivationGroupDesc getActivationGroupDesc(ActivationGroupID arg0);
    ActivationGroupID registerGroup(ActivationGroupDesc arg0);
    ActivationDesc setActivationDesc(ActivationID arg0, ActivationDesc arg1);
    ActivationGroupDesc setActivationGroupDesc(ActivationGroupID arg0, ActivationGroupDesc arg1);
    void unregisterGroup(ActivationGroupID arg0);
  }
}
