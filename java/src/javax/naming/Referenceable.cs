namespace javax.naming {
  /// <summary>
  /// Java interface javax.naming.Referenceable; ReferenceableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Referenceable {
    global::javax.naming.Reference getReference();
  }
}
