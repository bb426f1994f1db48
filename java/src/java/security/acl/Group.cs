using java.lang;
using java.util;
using java.security.acl;
using java.security;

namespace java.security.acl {
  /// <summary>
  /// Java interface java.security.acl.Group; GroupJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Group {
    java.util.Enumeration members();
    bool addMember(java.security.Principal arg0);
    bool isMember(java.security.Principal arg0);
    bool removeMember(java.security.Principal arg0);
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    java.lang.String getName();
  }
}
