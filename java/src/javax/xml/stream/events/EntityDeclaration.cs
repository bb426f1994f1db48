/*
 * Event for an entity declared in a DTD. It exposes the entity's name, public and system
 * identifiers, base URI, notation name and replacement text. DTD.getEntities lists these,
 * EntityReference.getDeclaration returns one, and XMLEvent members are repeated.
 */
namespace javax.xml.stream.events {
  /// <summary>
  /// Java interface javax.xml.stream.events.EntityDeclaration; EntityDeclarationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EntityDeclaration : global::javax.xml.stream.events.XMLEvent {
    java.lang.String getName();
    java.lang.String getPublicId();
    java.lang.String getSystemId();
    java.lang.String getBaseURI();
    /// <summary>
    /// Names the notation associated with the entity.
    /// </summary>
    java.lang.String getNotationName();
    /// <summary>
    /// Returns the text that references to this entity stand for.
    /// </summary>
    java.lang.String getReplacementText();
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
