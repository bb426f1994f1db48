using System;
using System.Security;
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.Struct; StructJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Struct {
    global::java.lang.Object[] getAttributes();
    global::java.lang.Object[] getAttributes(global::java.util.Map arg0);
    global::java.lang.String getSQLTypeName();
  }
}
