using Caffeine.Jni;

namespace java.net {
  /// <summary>
  /// Java interface java.net.CookiePolicy; CookiePolicyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CookiePolicy {
    bool shouldAccept(URI arg0,HttpCookie arg1);
  }
}
