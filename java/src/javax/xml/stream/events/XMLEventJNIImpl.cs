/*
 * Gives C# code a general XMLEvent view of any Java object implementing the StAX XMLEvent
 * interface, such as the events returned by EventReaderDelegate's peek, nextTag and nextEvent.
 * Handles are resolved once against the interface, so they dispatch to the wrapped object's own
 * class. The wrapper's type reflects only XMLEvent, so callers test the kind with isStartElement
 * and similar methods. They then call asStartElement, asEndElement or asCharacters to get the
 * specific wrapper.
 */
using Caffeine.Jni;

namespace javax.xml.stream.events {
  public sealed class XMLEventJNIImpl
    : java.lang.Object, XMLEvent, XMLStreamConstants
  {
    static JClass clazz;
    static JMethod getLocation_mid0, getEventType_mid1, isStartElement_mid2, isCharacters_mid3, isEndElement_mid4, isAttribute_mid5, asCharacters_mid6, asEndElement_mid7, asStartElement_mid8, getSchemaType_mid9, isEndDocument_mid10, isEntityReference_mid11, isProcessingInstruction_mid12, isStartDocument_mid13, writeAsEncodedUnicode_mid14, isNamespace_mid15;
    static XMLEventJNIImpl() {
      // These are interface handles, not handles on a concrete class, so any implementing event
      // object can be wrapped.
      clazz = JClass.ForName("javax/xml/stream/events/XMLEvent");
      getLocation_mid0 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
      getEventType_mid1 = clazz.GetMethod("getEventType", "()I");
      isStartElement_mid2 = clazz.GetMethod("isStartElement", "()Z");
      isCharacters_mid3 = clazz.GetMethod("isCharacters", "()Z");
      isEndElement_mid4 = clazz.GetMethod("isEndElement", "()Z");
      isAttribute_mid5 = clazz.GetMethod("isAttribute", "()Z");
      asCharacters_mid6 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
      asEndElement_mid7 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
      asStartElement_mid8 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
      getSchemaType_mid9 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
      isEndDocument_mid10 = clazz.GetMethod("isEndDocument", "()Z");
      isEntityReference_mid11 = clazz.GetMethod("isEntityReference", "()Z");
      isProcessingInstruction_mid12 = clazz.GetMethod("isProcessingInstruction", "()Z");
      isStartDocument_mid13 = clazz.GetMethod("isStartDocument", "()Z");
      writeAsEncodedUnicode_mid14 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
      isNamespace_mid15 = clazz.GetMethod("isNamespace", "()Z");
    }
    public static new JClass JClass { get { return clazz; } }
    /// <summary>
    /// Adopts a Java reference obtained elsewhere, since the interface has no constructor to call.
    /// </summary>
    public XMLEventJNIImpl(JObject other) : base(other) {}
    public javax.xml.stream.Location getLocation() {
      javax.xml.stream.LocationJNIImpl __ret = new javax.xml.stream.LocationJNIImpl(getLocation_mid0.CallObject(this));
      return __ret;
    }

    public int getEventType() {
      // The int code is the same here and in a StartElementJNIImpl wrapping the same Java event,
      // since both call the Java getEventType.
      int __ret = getEventType_mid1.CallInt(this);
      return __ret;
    }

    public bool isStartElement() {
      bool __ret = isStartElement_mid2.CallBoolean(this);
      return __ret;
    }

    public bool isCharacters() {
      bool __ret = isCharacters_mid3.CallBoolean(this);
      return __ret;
    }

    public bool isEndElement() {
      bool __ret = isEndElement_mid4.CallBoolean(this);
      return __ret;
    }

    public bool isAttribute() {
      bool __ret = isAttribute_mid5.CallBoolean(this);
      return __ret;
    }

    public Characters asCharacters() {
      // No kind check happens here; the returned CharactersJNIImpl wraps whatever the Java
      // asCharacters returns.
      CharactersJNIImpl __ret = new CharactersJNIImpl(asCharacters_mid6.CallObject(this));
      return __ret;
    }

    public EndElement asEndElement() {
      EndElementJNIImpl __ret = new EndElementJNIImpl(asEndElement_mid7.CallObject(this));
      return __ret;
    }

    public StartElement asStartElement() {
      // Bridges to the more specific wrapper: the returned StartElementJNIImpl exposes the name,
      // attributes and namespaces that this view lacks.
      StartElementJNIImpl __ret = new StartElementJNIImpl(asStartElement_mid8.CallObject(this));
      return __ret;
    }

    public javax.xml.nameSpace.QName getSchemaType() {
      // Each call wraps the result in a new QName object.
      javax.xml.nameSpace.QName __ret = new javax.xml.nameSpace.QName(getSchemaType_mid9.CallObject(this));
      return __ret;
    }

    public bool isEndDocument() {
      bool __ret = isEndDocument_mid10.CallBoolean(this);
      return __ret;
    }

    public bool isEntityReference() {
      bool __ret = isEntityReference_mid11.CallBoolean(this);
      return __ret;
    }

    public bool isProcessingInstruction() {
      bool __ret = isProcessingInstruction_mid12.CallBoolean(this);
      return __ret;
    }

    public bool isStartDocument() {
      bool __ret = isStartDocument_mid13.CallBoolean(this);
      return __ret;
    }

    public void writeAsEncodedUnicode(java.io.Writer arg0) {
      // Output goes to the Java Writer given, and this method returns nothing.
      writeAsEncodedUnicode_mid14.CallVoid(this, arg0);
    }

    public bool isNamespace() {
      bool __ret = isNamespace_mid15.CallBoolean(this);
      return __ret;
    }
  }
}
