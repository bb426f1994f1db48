using System;
using Caffeine.Jni;

namespace javax.naming.spi {
  /// <summary>
  /// Java interface javax.naming.spi.InitialContextFactory; InitialContextFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface InitialContextFactory {
    javax.naming.Context getInitialContext(java.util.Hashtable arg0);
  }
}
