namespace java.security {
  /// <summary>
  /// Java interface java.security.DomainCombiner; DomainCombinerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DomainCombiner {
    java.security.ProtectionDomain[] combine(java.security.ProtectionDomain[] arg0, java.security.ProtectionDomain[] arg1);
  }
}
