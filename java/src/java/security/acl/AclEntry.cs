/*
 * Declares the .NET side of the Java ACL entry contract, which a wrapper forwards to a Java
 * object.
 */
using System;
using Caffeine.Jni;

namespace java.security.acl {
  /// <summary>
  /// Java interface java.security.acl.AclEntry; AclEntryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AclEntry {
    java.lang.String toString();
    java.lang.Object clone();
    bool checkPermission(java.security.acl.Permission arg0);
    java.util.Enumeration permissions();
    java.security.Principal getPrincipal();
    /// <summary>
    /// True means this entry's permissions are denied rather than granted.
    /// </summary>
    bool isNegative();
    bool addPermission(Permission arg0);
    bool removePermission(Permission arg0);
    void setNegativePermissions();
    bool setPrincipal(java.security.Principal arg0);
  }
}
