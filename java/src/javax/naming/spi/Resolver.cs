namespace javax.naming.spi {
  using System;
  using System.Diagnostics.CodeAnalysis;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.naming.spi.Resolver; ResolverJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Resolver {
    javax.naming.spi.ResolveResult resolveToClass(javax.naming.Name arg0, java.lang.Class arg1);
    javax.naming.spi.ResolveResult resolveToClass(java.lang.String arg0, java.lang.Class arg1);
  }
}
