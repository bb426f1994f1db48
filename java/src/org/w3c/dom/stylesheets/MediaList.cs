using System;
using Caffeine.Jni;

namespace org.w3c.dom.stylesheets {
  /// <summary>
  /// Java interface org.w3c.dom.stylesheets.MediaList; MediaListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface MediaList {
    int getLength();
    java.lang.String item(int arg0);
    void appendMedium(java.lang.String arg0);
    void deleteMedium(java.lang.String arg0);
    java.lang.String getMediaText();
    void setMediaText(java.lang.String arg0);
  }
}
