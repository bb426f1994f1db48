namespace java.io {
  /// <summary>
  /// Java interface java.io.ObjectInputValidation; ObjectInputValidationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ObjectInputValidation {
    void validateObject();
  }
}
