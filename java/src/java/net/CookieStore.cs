namespace java.net {
  /// <summary>
  /// Java interface java.net.CookieStore; CookieStoreJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CookieStore {
    void add(URI arg0,HttpCookie arg1);
    bool remove(URI arg0,HttpCookie arg1);
    java.util.List get(URI arg0);
    bool removeAll();
    java.util.List getCookies();
    java.util.List getURIs();
  }
}
