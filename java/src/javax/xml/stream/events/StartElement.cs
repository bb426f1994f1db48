/*
 * Models the StAX start-tag event: its qualified name, its attributes and namespace declarations
 * as Java iterators, and a namespace context for resolving prefixes in scope at that tag.
 */
using Caffeine.Jni;

namespace javax.xml.stream.events {
  /// <summary>
  /// Java interface javax.xml.stream.events.StartElement; StartElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface StartElement : global::javax.xml.stream.events.XMLEvent {
    javax.xml.nameSpace.QName getName();
    java.util.Iterator getAttributes();
    javax.xml.nameSpace.NamespaceContext getNamespaceContext();
    /// <summary>
    /// Gives the URI bound to the given prefix in this element's scope; StAX returns null when the
    /// prefix is unbound there.
    /// </summary>
    java.lang.String getNamespaceURI(java.lang.String arg0);
    java.util.Iterator getNamespaces();
    /// <summary>
    /// Returns null when the element has no attribute with that QName.
    /// </summary>
    Attribute getAttributeByName(javax.xml.nameSpace.QName arg0);
    javax.xml.stream.Location getLocation();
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
