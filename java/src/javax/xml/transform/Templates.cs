using System;
using Caffeine.Jni;

namespace javax.xml.transform {
  /// <summary>
  /// Java interface javax.xml.transform.Templates; TemplatesJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Templates {
    java.util.Properties getOutputProperties();
    Transformer newTransformer();
  }
}
