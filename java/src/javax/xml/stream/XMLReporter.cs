namespace javax.xml.stream {
  /// <summary>
  /// Java interface javax.xml.stream.XMLReporter; XMLReporterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLReporter {
    void report(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.Object arg2, Location arg3);
  }
}
