namespace java.lang {
  /// <summary>
  /// Java interface java.lang.Cloneable; CloneableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Cloneable {
  }
}
