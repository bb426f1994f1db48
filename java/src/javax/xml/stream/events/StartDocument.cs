/*
 * Exposes the StAX start-of-document event through the values of the XML declaration (version,
 * character encoding, standalone flag and system id), followed by the XMLEvent query methods.
 */
namespace javax.xml.stream.events {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.xml.stream.events.StartDocument; StartDocumentJNIImpl wraps objects that implement it.
  /// </summary>
  public interface StartDocument : global::javax.xml.stream.events.XMLEvent {
    java.lang.String getCharacterEncodingScheme();
    bool isStandalone();
    /// <summary>
    /// Read together with isStandalone: standaloneSet tells whether the declaration gave the
    /// standalone attribute at all, so a false from isStandalone alone can't separate an absent
    /// attribute from an explicit "no".
    /// </summary>
    bool standaloneSet();
    java.lang.String getVersion();
    java.lang.String getSystemId();
    bool encodingSet();
    Location getLocation();
    int getEventType();
    bool isStartElement();
    bool isCharacters();
    bool isEndElement();
    bool isAttribute();
    Characters asCharacters();
    EndElement asEndElement();
    StartElement asStartElement();
    javax.xml.nameSpace.QName getSchemaType();
    bool isEndDocument();
    bool isEntityReference();
    bool isProcessingInstruction();
    bool isStartDocument();
    void writeAsEncodedUnicode(java.io.Writer arg0);
    bool isNamespace();
  }
}
