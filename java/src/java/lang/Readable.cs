namespace java.lang {
  /// <summary>
  /// Java interface java.lang.Readable; ReadableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Readable {
    int read(java.nio.CharBuffer arg0);
  }
}
