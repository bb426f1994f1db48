using System;
using Caffeine.Jni;
using Caffeine.Extension;

namespace java.net {
  /// <summary>
  /// Java interface java.net.ProtocolFamily; ProtocolFamilyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ProtocolFamily {
    java.lang.String name();
  }
}
