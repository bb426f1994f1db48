namespace java.security {
  /// <summary>
  /// Java interface java.security.Key; KeyJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Key : global::java.io.Serializable {
    byte[] getEncoded();
    global::java.lang.String getAlgorithm();
    global::java.lang.String getFormat();
  }
}
