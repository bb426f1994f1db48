using System;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.security;
using java.security.interfaces;

namespace java.security.interfaces {
  /// <summary>
  /// Java interface java.security.interfaces.DSAKey; DSAKeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DSAKey {
    DSAParams getParams();
  }
}
