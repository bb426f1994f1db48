/*
 * Event that carries a comment's text. Like the other event types, it repeats XMLEvent members,
 * and an implementing class can satisfy both interfaces with one public method per member.
 */
using Caffeine;
using Caffeine.Jni;
using System;
using System.Runtime.CompilerServices;

namespace javax.xml.stream.events {
  /// <summary>
  /// Java interface javax.xml.stream.events.Comment; CommentJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Comment : global::javax.xml.stream.events.XMLEvent {
    java.lang.String getText();
    Location getLocation();
    int getEventType();
    bool isStartElement();
    bool isCharacters();
    bool isEndElement();
    bool isAttribute();
    /// <summary>
    /// Call each as* method only after its matching is* test returns true for the event.
    /// </summary>
    Characters asCharacters();
    EndElement asEndElement();
    StartElement asStartElement();
    javax.xml.nameSpace.QName getSchemaType();
    bool isEndDocument();
    bool isEntityReference();
    bool isProcessingInstruction();
    bool isStartDocument();
    void writeAsEncodedUnicode( java.io.Writer arg0 );
    bool isNamespace();
  }
}
