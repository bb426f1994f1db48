using System;
using Caffeine.Jni;

namespace javax.xml.stream {
  /// <summary>
  /// Java interface javax.xml.stream.Location; LocationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Location {
    int getLineNumber();
    int getCharacterOffset();
    java.lang.String getPublicId();
    java.lang.String getSystemId();
    int getColumnNumber();
  }
}
