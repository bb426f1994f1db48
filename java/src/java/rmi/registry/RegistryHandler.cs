using Caffeine.Jni;
using java.io;
using java.lang;
using java.rmi;
using java.rmi.server;
using java.security;
using java.util;
using System;

namespace java.rmi.registry {
  /// <summary>
  /// Java interface java.rmi.registry.RegistryHandler; RegistryHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RegistryHandler {
    Registry registryImpl(int arg0);
    Registry registryStub(java.lang.String arg0, int arg1);
  }
}
