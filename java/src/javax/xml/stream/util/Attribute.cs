/*
 * Represents one attribute as its own StAX event: its qualified name, string value, DTD-declared
 * type, and whether it came from the start-tag or from a default.
 */
namespace javax.xml.stream.events {
  /// <summary>
  /// Java interface javax.xml.stream.events.Attribute; AttributeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Attribute : global::javax.xml.stream.events.XMLEvent {
    global::javax.xml.nameSpace.QName getName();
    global::java.lang.String getValue();
    global::java.lang.String getDTDType();
    /// <summary>
    /// False means the value was defaulted from a DTD or schema rather than written in the
    /// element's start-tag.
    /// </summary>
    bool isSpecified();
    global::javax.xml.stream.Location getLocation();
    int getEventType();
    bool isStartElement();
    bool isCharacters();
    bool isEndElement();
    bool isAttribute();
    global::javax.xml.stream.events.Characters asCharacters();
    global::javax.xml.stream.events.EndElement asEndElement();
    global::javax.xml.stream.events.StartElement asStartElement();
    global::javax.xml.nameSpace.QName getSchemaType();
    bool isEndDocument();
    bool isEntityReference();
    bool isProcessingInstruction();
    bool isStartDocument();
    void writeAsEncodedUnicode(global::java.io.Writer arg0);
    bool isNamespace();
  }
}
