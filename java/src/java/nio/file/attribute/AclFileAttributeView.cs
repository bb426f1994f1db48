using Caffeine.Jni;

namespace java.nio.file.attribute {
  /// <summary>
  /// Java interface java.nio.file.attribute.AclFileAttributeView; AclFileAttributeViewJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AclFileAttributeView : global::java.nio.file.attribute.FileOwnerAttributeView {
    java.lang.String name();
    java.util.List getAcl();
    void setAcl(java.util.List arg0);
    UserPrincipal getOwner();
    void setOwner(UserPrincipal arg0);
  }
}
