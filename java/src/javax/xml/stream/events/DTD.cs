/*
 * Event for a document type declaration. It gives the declaration text, its entity and notation
 * declarations, and a processed form whose type is left as Object. XMLEvent members are repeated.
 */
namespace javax.xml.stream.events {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.xml.stream.events.DTD; DTDJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DTD : global::javax.xml.stream.events.XMLEvent {
    /// <summary>
    /// Lists EntityDeclaration objects, the same type that EntityReference.getDeclaration returns.
    /// </summary>
    java.util.List getEntities();
    java.lang.String getDocumentTypeDeclaration();
    /// <summary>
    /// Lists NotationDeclaration objects, whose names EntityDeclaration.getNotationName can refer
    /// to.
    /// </summary>
    java.util.List getNotations();
    java.lang.Object getProcessedDTD();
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
