using System;
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.RowId; RowIdJNIImpl wraps objects that implement it.
  /// </summary>
  public interface RowId {
    bool equals(java.lang.Object arg0);
    java.lang.String toString();
    int hashCode();
    byte[] getBytes();
  }
}
