/*
 * Gives C# code a StartElement view of any Java object that implements the StAX StartElement
 * interface, forwarding each call through JNI. The static constructor resolves method handles
 * against the interface, not a concrete class, so one set of handles serves every implementation a
 * reader hands back. The wrapper only ever adopts an existing object, because an interface has no
 * constructor to call. Methods that return Java objects wrap the result in the matching wrapper,
 * such as IteratorJNIImpl or AttributeJNIImpl, so the C# type follows the declared Java return
 * type.
 */
using Caffeine.Jni;

namespace javax.xml.stream.events {
  public sealed class StartElementJNIImpl
    : java.lang.Object, StartElement
  {
    static JClass clazz;
    static JMethod getName_mid0, getAttributes_mid1, getNamespaceContext_mid2, getNamespaceURI_mid3, getNamespaces_mid4, getAttributeByName_mid5, getLocation_mid6, getEventType_mid7, isStartElement_mid8, isCharacters_mid9, isEndElement_mid10, isAttribute_mid11, asCharacters_mid12, asEndElement_mid13, asStartElement_mid14, getSchemaType_mid15, isEndDocument_mid16, isEntityReference_mid17, isProcessingInstruction_mid18, isStartDocument_mid19, writeAsEncodedUnicode_mid20, isNamespace_mid21;
    static StartElementJNIImpl() {
      // Resolving against the interface lets the handles dispatch to whatever implementing class
      // the wrapped object has.
      clazz = JClass.ForName("javax/xml/stream/events/StartElement");
      getName_mid0 = clazz.GetMethod("getName", "()Ljavax/xml/namespace/QName;");
      getAttributes_mid1 = clazz.GetMethod("getAttributes", "()Ljava/util/Iterator;");
      getNamespaceContext_mid2 = clazz.GetMethod("getNamespaceContext", "()Ljavax/xml/namespace/NamespaceContext;");
      getNamespaceURI_mid3 = clazz.GetMethod("getNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
      getNamespaces_mid4 = clazz.GetMethod("getNamespaces", "()Ljava/util/Iterator;");
      getAttributeByName_mid5 = clazz.GetMethod("getAttributeByName", "(Ljavax/xml/namespace/QName;)Ljavax/xml/stream/events/Attribute;");
      getLocation_mid6 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
      getEventType_mid7 = clazz.GetMethod("getEventType", "()I");
      isStartElement_mid8 = clazz.GetMethod("isStartElement", "()Z");
      isCharacters_mid9 = clazz.GetMethod("isCharacters", "()Z");
      isEndElement_mid10 = clazz.GetMethod("isEndElement", "()Z");
      isAttribute_mid11 = clazz.GetMethod("isAttribute", "()Z");
      asCharacters_mid12 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
      asEndElement_mid13 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
      asStartElement_mid14 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
      getSchemaType_mid15 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
      isEndDocument_mid16 = clazz.GetMethod("isEndDocument", "()Z");
      isEntityReference_mid17 = clazz.GetMethod("isEntityReference", "()Z");
      isProcessingInstruction_mid18 = clazz.GetMethod("isProcessingInstruction", "()Z");
      isStartDocument_mid19 = clazz.GetMethod("isStartDocument", "()Z");
      writeAsEncodedUnicode_mid20 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
      isNamespace_mid21 = clazz.GetMethod("isNamespace", "()Z");
    }
    /// <summary>
    /// The new modifier hides the base type's JClass, so callers get the interface's class handle.
    /// </summary>
    public static new JClass JClass { get { return clazz; } }
    /// <summary>
    /// The only constructor: it adopts a Java reference obtained elsewhere, for example from
    /// asStartElement on an event.
    /// </summary>
    public StartElementJNIImpl(JObject other) : base(other) {}
    public javax.xml.nameSpace.QName getName() {
      // Each call builds a new QName wrapper, so repeated calls yield distinct C# objects even for
      // the same Java name.
      javax.xml.nameSpace.QName __ret = new javax.xml.nameSpace.QName(getName_mid0.CallObject(this));
      return __ret;
    }

    public java.util.Iterator getAttributes() {
      java.util.IteratorJNIImpl __ret = new java.util.IteratorJNIImpl(getAttributes_mid1.CallObject(this));
      return __ret;
    }

    public javax.xml.nameSpace.NamespaceContext getNamespaceContext() {
      javax.xml.nameSpace.NamespaceContextJNIImpl __ret = new javax.xml.nameSpace.NamespaceContextJNIImpl(getNamespaceContext_mid2.CallObject(this));
      return __ret;
    }

    public java.lang.String getNamespaceURI(java.lang.String arg0) {
      // Passes arg0 to the Java method unchanged and wraps the returned string in a new C# String.
      java.lang.String __ret = new java.lang.String(getNamespaceURI_mid3.CallObject(this, arg0));
      return __ret;
    }

    public java.util.Iterator getNamespaces() {
      java.util.IteratorJNIImpl __ret = new java.util.IteratorJNIImpl(getNamespaces_mid4.CallObject(this));
      return __ret;
    }

    public Attribute getAttributeByName(javax.xml.nameSpace.QName arg0) {
      // The QName argument goes to Java as is; how a match is found is left to the Java
      // implementation.
      AttributeJNIImpl __ret = new AttributeJNIImpl(getAttributeByName_mid5.CallObject(this, arg0));
      return __ret;
    }

    public javax.xml.stream.Location getLocation() {
      javax.xml.stream.LocationJNIImpl __ret = new javax.xml.stream.LocationJNIImpl(getLocation_mid6.CallObject(this));
      return __ret;
    }

    public int getEventType() {
      // A JNI int is 32 bits, the same as a C# int, so the event type code comes back without
      // conversion.
      int __ret = getEventType_mid7.CallInt(this);
      return __ret;
    }

    public bool isStartElement() {
      bool __ret = isStartElement_mid8.CallBoolean(this);
      return __ret;
    }

    public bool isCharacters() {
      bool __ret = isCharacters_mid9.CallBoolean(this);
      return __ret;
    }

    public bool isEndElement() {
      bool __ret = isEndElement_mid10.CallBoolean(this);
      return __ret;
    }

    public bool isAttribute() {
      bool __ret = isAttribute_mid11.CallBoolean(this);
      return __ret;
    }

    public Characters asCharacters() {
      // No kind check happens here before the Java call; test isCharacters first to learn whether
      // this event is character data.
      CharactersJNIImpl __ret = new CharactersJNIImpl(asCharacters_mid12.CallObject(this));
      return __ret;
    }

    public EndElement asEndElement() {
      EndElementJNIImpl __ret = new EndElementJNIImpl(asEndElement_mid13.CallObject(this));
      return __ret;
    }

    public StartElement asStartElement() {
      // Returns a new wrapper around the Java result rather than this same C# instance.
      StartElementJNIImpl __ret = new StartElementJNIImpl(asStartElement_mid14.CallObject(this));
      return __ret;
    }

    public javax.xml.nameSpace.QName getSchemaType() {
      javax.xml.nameSpace.QName __ret = new javax.xml.nameSpace.QName(getSchemaType_mid15.CallObject(this));
      return __ret;
    }

    public bool isEndDocument() {
      bool __ret = isEndDocument_mid16.CallBoolean(this);
      return __ret;
    }

    public bool isEntityReference() {
      bool __ret = isEntityReference_mid17.CallBoolean(this);
      return __ret;
    }

    public bool isProcessingInstruction() {
      bool __ret = isProcessingInstruction_mid18.CallBoolean(this);
      return __ret;
    }

    public bool isStartDocument() {
      bool __ret = isStartDocument_mid19.CallBoolean(this);
      return __ret;
    }

    public void writeAsEncodedUnicode(java.io.Writer arg0) {
      // Writes through the Java Writer passed in; nothing is returned, so the output appears only
      // in that writer.
      writeAsEncodedUnicode_mid20.CallVoid(this, arg0);
    }

    public bool isNamespace() {
      bool __ret = isNamespace_mid21.CallBoolean(this);
      return __ret;
    }
  }
}
