/*
 * Writes XML from event objects and tracks prefix-to-namespace bindings for the output.
 */
namespace javax.xml.stream {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.xml.stream.XMLEventWriter; XMLEventWriterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLEventWriter : global::javax.xml.stream.util.XMLEventConsumer {
    void @add(global::javax.xml.stream.events.XMLEvent arg0);
    /// <summary>
    /// Writes every event the reader yields, which consumes the reader.
    /// </summary>
    void @add(global::javax.xml.stream.XMLEventReader arg0);
    void close();
    void flush();
    global::javax.xml.nameSpace.NamespaceContext getNamespaceContext();
    global::java.lang.String getPrefix(global::java.lang.String arg0);
    /// <summary>
    /// Binds prefix arg0 to namespace URI arg1, after which getPrefix returns that prefix for the
    /// URI.
    /// </summary>
    void setPrefix(global::java.lang.String arg0, global::java.lang.String arg1);
    void setNamespaceContext(global::javax.xml.nameSpace.NamespaceContext arg0);
    void setDefaultNamespace(global::java.lang.String arg0);
  }
}
