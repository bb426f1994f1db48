/*
 * Reads XML as a cursor. next advances and returns the new event type code, and the other getters
 * read the event under the cursor, so which getters apply depends on getEventType.
 * XMLStreamConstants, shown with no members, adds nothing to implement.
 */
namespace javax.xml.stream {
  /// <summary>
  /// Java interface javax.xml.stream.XMLStreamReader; XMLStreamReaderJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLStreamReader : global::javax.xml.stream.XMLStreamConstants {
    java.lang.Object getProperty(java.lang.String arg0);
    javax.xml.nameSpace.QName getName();
    bool hasNext();
    int next();
    Location getLocation();
    void close();
    java.lang.String getEncoding();
    bool hasName();
    /// <summary>
    /// Index arguments of the attribute getters range from 0 to this count minus 1.
    /// </summary>
    int getAttributeCount();
    java.lang.String getAttributeLocalName(int arg0);
    java.lang.String getAttributeNamespace(int arg0);
    java.lang.String getAttributePrefix(int arg0);
    java.lang.String getAttributeType(int arg0);
    int getEventType();
    /// <summary>
    /// Namespace index arguments range from 0 to this count minus 1.
    /// </summary>
    int getNamespaceCount();
    java.lang.String getNamespacePrefix(int arg0);
    java.lang.String getPIData();
    java.lang.String getPITarget();
    /// <summary>
    /// Copies up to arg3 characters, starting at text offset arg0, into arg1 at position arg2, and
    /// returns the number copied.
    /// </summary>
    int getTextCharacters(int arg0, char[] arg1, int arg2, int arg3);
    /// <summary>
    /// The text is the slice that starts at getTextStart and spans getTextLength characters. With
    /// start 10 and length 5, it is elements 10 through 14.
    /// </summary>
    char[] getTextCharacters();
    int getTextLength();
    int getTextStart();
    bool isStartElement();
    javax.xml.nameSpace.QName getAttributeName(int arg0);
    java.lang.String getCharacterEncodingScheme();
    java.lang.String getElementText();
    javax.xml.nameSpace.NamespaceContext getNamespaceContext();
    bool hasText();
    bool isAttributeSpecified(int arg0);
    bool isCharacters();
    bool isEndElement();
    bool isStandalone();
    bool isWhiteSpace();
    int nextTag();
    /// <summary>
    /// Checks the current event type and, when given, the namespace URI and local name.
    /// </summary>
    void require(int arg0, java.lang.String arg1, java.lang.String arg2);
    bool standaloneSet();
    java.lang.String getVersion();
    java.lang.String getLocalName();
    java.lang.String getText();
    java.lang.String getAttributeValue(int arg0);
    java.lang.String getAttributeValue(java.lang.String arg0, java.lang.String arg1);
    java.lang.String getNamespaceURI(java.lang.String arg0);
    java.lang.String getNamespaceURI();
    java.lang.String getNamespaceURI(int arg0);
    java.lang.String getPrefix();
  }
}
