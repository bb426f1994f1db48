using System;
using Caffeine.Jni;

namespace javax.xml.transform {
  /// <summary>
  /// Java interface javax.xml.transform.Source; SourceJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Source {
    java.lang.String getSystemId();
    void setSystemId(java.lang.String arg0);
  }
}
