/*
 * Event for an entity reference in content. It links the reference's name to the EntityDeclaration
 * that defines it, with XMLEvent members repeated.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.stream.events {
  /// <summary>
  /// Java interface javax.xml.stream.events.EntityReference; EntityReferenceJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EntityReference : global::javax.xml.stream.events.XMLEvent {
    java.lang.String getName();
    /// <summary>
    /// Returns the declaration for this reference, the same type that DTD.getEntities lists.
    /// </summary>
    EntityDeclaration getDeclaration();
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
    /// <summary>
    /// The test to pass before treating a plain XMLEvent as an EntityReference.
    /// </summary>
    bool isEntityReference();
    bool isProcessingInstruction();
    bool isStartDocument();
    void writeAsEncodedUnicode(java.io.Writer arg0);
    bool isNamespace();
  }
}
