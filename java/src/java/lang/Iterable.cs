namespace java.lang {
  using global::System;
  /// <summary>
  /// Java interface java.lang.Iterable; IterableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Iterable {
    java.util.Iterator iterator();
  }
}
