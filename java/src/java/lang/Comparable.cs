namespace java.lang {
  /// <summary>
  /// Java interface java.lang.Comparable; ComparableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Comparable {
    int compareTo(Object arg0);
  }
}
