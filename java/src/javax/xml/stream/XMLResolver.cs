namespace javax.xml.stream {
  /// <summary>
  /// Java interface javax.xml.stream.XMLResolver; XMLResolverJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLResolver {
    global::java.lang.Object resolveEntity(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::java.lang.String arg3);
  }
}
