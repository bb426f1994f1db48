namespace javax.xml.transform {
  /// <summary>
  /// Java interface javax.xml.transform.URIResolver; URIResolverJNIImpl wraps objects that implement it.
  /// </summary>
  public interface URIResolver {
    Source resolve(global::java.lang.String arg0, global::java.lang.String arg1);
  }
}
