using System;
using Caffeine.Jni;

namespace javax.xml.transform {
  /// <summary>
  /// Java interface javax.xml.transform.Result; ResultJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Result {
    java.lang.String getSystemId();
    void setSystemId(java.lang.String arg0);
  }
}
