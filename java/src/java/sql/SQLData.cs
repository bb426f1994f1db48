using global::Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.SQLData; SQLDataJNIImpl wraps objects that implement it.
  /// </summary>
  public interface SQLData {
    java.lang.String getSQLTypeName();
    void readSQL(SQLInput arg0, java.lang.String arg1);
    void writeSQL(SQLOutput arg0);
  }
}
