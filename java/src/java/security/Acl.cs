/*
 * Holds access entries for each principal, along with a set of owners. setName, addEntry,
 * removeEntry and the owner changes take the caller as arg0, and that caller must be an owner.
 */
namespace java.security.acl {
  /// <summary>
  /// Java interface java.security.acl.Acl; AclJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Acl {
    java.lang.String toString();
    java.lang.String getName();
    /// <summary>
    /// The answer comes from the principal's combined permissions, the same set that getPermissions
    /// enumerates.
    /// </summary>
    bool checkPermission(java.security.Principal arg0, java.security.acl.Permission arg1);
    java.util.Enumeration getPermissions(java.security.Principal arg0);
    void setName(java.security.Principal arg0, java.lang.String arg1);
    bool addEntry(java.security.Principal arg0, java.security.acl.AclEntry arg1);
    java.util.Enumeration entries();
    bool removeEntry(java.security.Principal arg0, java.security.acl.AclEntry arg1);
    bool isOwner(java.security.Principal arg0);
    bool addOwner(java.security.Principal arg0, java.security.Principal arg1);
    bool deleteOwner(java.security.Principal arg0, java.security.Principal arg1);
  }
}
