using Caffeine;
using Caffeine.Jni;
using System;

namespace java.security.acl {
  /// <summary>
  /// Java interface java.security.acl.Permission; PermissionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Permission {
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
  }
}
