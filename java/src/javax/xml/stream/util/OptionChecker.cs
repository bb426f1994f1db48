namespace javax.tools {
  /// <summary>
  /// Java interface javax.tools.OptionChecker; OptionCheckerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface OptionChecker {
    int isSupportedOption(global::java.lang.String arg0);
  }
}
