using Caffeine.Jni;
using java.lang;
using java.util;
using java.sql;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.Ref; RefJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Ref {
    java.lang.Object getObject();
    java.lang.Object getObject(Map arg0);
    void setObject(java.lang.Object arg0);
    String getBaseTypeName();
  }
}
