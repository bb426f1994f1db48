/*
 * Event marking the end of the document. It adds nothing to XMLEvent and only repeats its members,
 * so isEndDocument is the test that identifies it. One public method each satisfies the base and
 * derived declarations.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.stream.events {
  /// <summary>
  /// Java interface javax.xml.stream.events.EndDocument; EndDocumentJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EndDocument : global::javax.xml.stream.events.XMLEvent {
    javax.xml.stream.Location getLocation();
    int getEventType();
    bool isStartElement();
    bool isCharacters();
    bool isEndElement();
    bool isAttribute();
    javax.xml.stream.events.Characters asCharacters();
    javax.xml.stream.events.EndElement asEndElement();
    javax.xml.stream.events.StartElement asStartElement();
    javax.xml.nameSpace.QName getSchemaType();
    bool isEndDocument();
    bool isEntityReference();
    bool isProcessingInstruction();
    bool isStartDocument();
    /// <summary>
    /// Writes the event as XML text to the given writer.
    /// </summary>
    void writeAsEncodedUnicode(java.io.Writer arg0);
    bool isNamespace();
  }
}
