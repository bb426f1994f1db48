using Caffeine.Jni;

namespace org.w3c.dom.ranges {
  /// <summary>
  /// Java interface org.w3c.dom.ranges.DocumentRange; DocumentRangeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DocumentRange {
    org.w3c.dom.ranges.Range createRange();
  }
}
