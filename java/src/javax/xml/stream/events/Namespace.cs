/*
 * Event for a namespace declaration, modelled as an Attribute with prefix and URI accessors. It
 * repeats both Attribute and XMLEvent members, so one public method per member in an implementing
 * class covers all three interfaces.
 */
using Caffeine.Jni;

namespace javax.xml.stream.events {
  /// <summary>
  /// Java interface javax.xml.stream.events.Namespace; NamespaceJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Namespace : global::javax.xml.stream.events.Attribute {
    java.lang.String getNamespaceURI();
    java.lang.String getPrefix();
    /// <summary>
    /// True when the declaration binds the default namespace rather than a named prefix.
    /// </summary>
    bool isDefaultNamespaceDeclaration();
    javax.xml.nameSpace.QName getName();
    java.lang.String getValue();
    java.lang.String getDTDType();
    bool isSpecified();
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
    /// <summary>
    /// The test to pass before treating an XMLEvent or Attribute as a Namespace.
    /// </summary>
    bool isNamespace();
  }
}
