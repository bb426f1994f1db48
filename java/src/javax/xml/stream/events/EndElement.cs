/*
 * Event for an element's end tag. It gives the qualified name and the namespaces that leave scope,
 * plus repeated XMLEvent members.
 */
namespace javax.xml.stream.events {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.xml.stream.events.EndElement; EndElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EndElement : global::javax.xml.stream.events.XMLEvent {
    javax.xml.nameSpace.QName getName();
    /// <summary>
    /// Iterates the Namespace events whose bindings go out of scope with this element.
    /// </summary>
    java.util.Iterator getNamespaces();
    Location getLocation();
    int getEventType();
    bool isStartElement();
    bool isCharacters();
    bool isEndElement();
    bool isAttribute();
    Characters asCharacters();
    /// <summary>
    /// On an EndElement event, this returns the same event typed as EndElement.
    /// </summary>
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
