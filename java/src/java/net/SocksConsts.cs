using System;
using Caffeine.Jni;

namespace java.net {
  /// <summary>
  /// Java interface java.net.SocksConsts; SocksConstsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SocksConsts {
  }
}
