namespace javax.xml.stream {
  /// <summary>
  /// Java interface javax.xml.stream.XMLStreamConstants; XMLStreamConstantsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLStreamConstants {
  }
}
