using System;
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.Driver; DriverJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Driver {
    Connection connect(java.lang.String arg0, java.util.Properties arg1);
    int getMajorVersion();
    int getMinorVersion();
    DriverPropertyInfo[] getPropertyInfo(java.lang.String arg0, java.util.Properties arg1);
    bool acceptsURL(java.lang.String arg0);
    java.util.logging.Logger getParentLogger();
    bool jdbcCompliant();
  }
}
