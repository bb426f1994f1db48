namespace javax.naming.spi {
  using System;
  using System.Diagnostics.CodeAnalysis;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.naming.spi.InitialContextFactoryBuilder; InitialContextFactoryBuilderJNIImpl wraps objects that implement it.
  /// </summary>
  public interface InitialContextFactoryBuilder {
    javax.naming.spi.InitialContextFactory createInitialContextFactory(java.util.Hashtable arg0);
  }
}
