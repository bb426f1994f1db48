using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.Savepoint; SavepointJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Savepoint {
    int getSavepointId();
    java.lang.String getSavepointName();
  }
}
