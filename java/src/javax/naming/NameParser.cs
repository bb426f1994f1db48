namespace javax.naming {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.naming.NameParser; NameParserJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NameParser {
    javax.naming.Name parse(java.lang.String arg0);
  }
}
