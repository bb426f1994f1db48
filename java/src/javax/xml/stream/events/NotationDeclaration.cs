/*
 * Event for a notation declared in a DTD, giving its name with public and system identifiers.
 * DTD.getNotations lists these, and EntityDeclaration.getNotationName refers to one by name.
 * XMLEvent members are repeated.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.xml.stream.events {
  /// <summary>
  /// Java interface javax.xml.stream.events.NotationDeclaration; NotationDeclarationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NotationDeclaration : global::javax.xml.stream.events.XMLEvent {
    java.lang.String getName();
    java.lang.String getPublicId();
    java.lang.String getSystemId();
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
    /// <summary>
    /// Writes the declaration as XML text to the given writer.
    /// </summary>
    void writeAsEncodedUnicode(java.io.Writer arg0);
    bool isNamespace();
  }
}
