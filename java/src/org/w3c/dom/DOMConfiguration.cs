namespace org.w3c.dom {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.DOMConfiguration; DOMConfigurationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DOMConfiguration {
    java.lang.Object getParameter(java.lang.String arg0);
    void setParameter(java.lang.String arg0, java.lang.Object arg1);
    bool canSetParameter(java.lang.String arg0, java.lang.Object arg1);
    DOMStringList getParameterNames();
  }
}
