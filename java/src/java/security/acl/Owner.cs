using Caffeine.Jni;
using System;

namespace java.security.acl {
  /// <summary>
  /// Java interface java.security.acl.Owner; OwnerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Owner {
    bool isOwner(Principal arg0);
    bool addOwner(Principal arg0, Principal arg1);
    bool deleteOwner(Principal arg0, Principal arg1);
  }
}
