using System;
using Caffeine.Jni;

namespace javax.naming {
  /// <summary>
  /// Java interface javax.naming.NamingEnumeration; NamingEnumerationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NamingEnumeration : global::java.util.Enumeration {
    java.lang.Object next();
    void close();
    bool hasMore();
    bool hasMoreElements();
    java.lang.Object nextElement();
  }
}
