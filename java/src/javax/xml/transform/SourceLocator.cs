namespace javax.xml.transform {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.xml.transform.SourceLocator; SourceLocatorJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SourceLocator {
    int getLineNumber();
    java.lang.String getPublicId();
    java.lang.String getSystemId();
    int getColumnNumber();
  }
}
