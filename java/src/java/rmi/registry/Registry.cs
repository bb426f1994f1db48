using System;
using System.Reflection;

namespace java.rmi.registry {
  /// <summary>
  /// Java interface java.rmi.registry.Registry; RegistryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Registry : global::java.rmi.Remote {
    java.lang.String[] list();
    void rebind(java.lang.String arg0, Remote arg1);
    Remote lookup(java.lang.String arg0);
    void bind(java.lang.String arg0, Remote arg1);
    void unbind(java.lang.String arg0);
  }
}
