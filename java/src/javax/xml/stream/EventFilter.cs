namespace javax.xml.stream {
  using XMLEvent = javax.xml.stream.events.XMLEvent;
  /// <summary>
  /// Java interface javax.xml.stream.EventFilter; EventFilterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EventFilter {
    bool accept(XMLEvent arg0);
  }
}
