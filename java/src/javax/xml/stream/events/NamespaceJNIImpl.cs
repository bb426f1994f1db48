/*
 * Wraps a Java Namespace event from the StAX streaming API, letting .NET code use it as a
 * Namespace, an Attribute and an XMLEvent. The static constructor resolves the class handle and
 * twenty-three method handles once, all against the Namespace class, including the Attribute and
 * XMLEvent methods it inherits. Each instance method invokes its cached handle on the wrapped
 * object. Primitive results come back directly, and object results are wrapped in new .NET
 * wrappers chosen by declared return type.
 */
using Caffeine.Jni;

namespace javax.xml.stream.events {
    public sealed class NamespaceJNIImpl : java.lang.Object, Namespace, Attribute, XMLEvent, XMLStreamConstants {
        /// <summary>
        /// Single class handle shared by all instances; every method handle below is resolved from
        /// it, so the Attribute methods need no separate lookup of the Attribute class.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// The first three handles serve Namespace's own methods, the next four the Attribute
        /// methods, and the rest the XMLEvent methods; the suffixes follow lookup order.
        /// </summary>
        private static readonly JMethod getNamespaceURI_mid0;
        private static readonly JMethod getPrefix_mid1;
        private static readonly JMethod isDefaultNamespaceDeclaration_mid2;
        private static readonly JMethod getName_mid3;
        private static readonly JMethod getValue_mid4;
        private static readonly JMethod getDTDType_mid5;
        private static readonly JMethod isSpecified_mid6;
        private static readonly JMethod getLocation_mid7;
        private static readonly JMethod getEventType_mid8;
        private static readonly JMethod isStartElement_mid9;
        private static readonly JMethod isCharacters_mid10;
        private static readonly JMethod isEndElement_mid11;
        private static readonly JMethod isAttribute_mid12;
        private static readonly JMethod asCharacters_mid13;
        private static readonly JMethod asEndElement_mid14;
        private static readonly JMethod asStartElement_mid15;
        private static readonly JMethod getSchemaType_mid16;
        private static readonly JMethod isEndDocument_mid17;
        private static readonly JMethod isEntityReference_mid18;
        private static readonly JMethod isProcessingInstruction_mid19;
        private static readonly JMethod isStartDocument_mid20;
        private static readonly JMethod writeAsEncodedUnicode_mid21;
        private static readonly JMethod isNamespace_mid22;
        static NamespaceJNIImpl() {
            clazz = JClass.ForName("javax/xml/stream/events/Namespace");
            // The descriptor ()Ljava/lang/String; means no arguments and a String result;
            // getNamespaceURI, getPrefix, getValue and getDTDType all use it.
            getNamespaceURI_mid0 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getPrefix_mid1 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            isDefaultNamespaceDeclaration_mid2 = clazz.GetMethod("isDefaultNamespaceDeclaration", "()Z");
            // getName returns a QName, per the descriptor ()Ljavax/xml/namespace/QName;, the same
            // shape as getSchemaType below.
            getName_mid3 = clazz.GetMethod("getName", "()Ljavax/xml/namespace/QName;");
            getValue_mid4 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
            getDTDType_mid5 = clazz.GetMethod("getDTDType", "()Ljava/lang/String;");
            isSpecified_mid6 = clazz.GetMethod("isSpecified", "()Z");
            getLocation_mid7 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
            getEventType_mid8 = clazz.GetMethod("getEventType", "()I");
            isStartElement_mid9 = clazz.GetMethod("isStartElement", "()Z");
            isCharacters_mid10 = clazz.GetMethod("isCharacters", "()Z");
            isEndElement_mid11 = clazz.GetMethod("isEndElement", "()Z");
            isAttribute_mid12 = clazz.GetMethod("isAttribute", "()Z");
            asCharacters_mid13 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
            asEndElement_mid14 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
            asStartElement_mid15 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
            getSchemaType_mid16 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
            isEndDocument_mid17 = clazz.GetMethod("isEndDocument", "()Z");
            isEntityReference_mid18 = clazz.GetMethod("isEntityReference", "()Z");
            isProcessingInstruction_mid19 = clazz.GetMethod("isProcessingInstruction", "()Z");
            isStartDocument_mid20 = clazz.GetMethod("isStartDocument", "()Z");
            // writeAsEncodedUnicode is the one lookup that takes an argument, a java.io.Writer,
            // and it has a void result.
            writeAsEncodedUnicode_mid21 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
            isNamespace_mid22 = clazz.GetMethod("isNamespace", "()Z");
        }
        /// <summary>
        /// Wraps a Java object handle obtained elsewhere and passes it to the base class unchanged;
        /// as the only constructor, it is the sole way to get an instance.
        /// </summary>
        public NamespaceJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public java.lang.String getNamespaceURI() {
            // Each call wraps the returned handle in a new java.lang.String, so two calls never
            // return the same .NET object.
            java.lang.String __return = new java.lang.String(getNamespaceURI_mid0.CallObject(this));
            return __return;
        }
        public java.lang.String getPrefix() {
            java.lang.String __return = new java.lang.String(getPrefix_mid1.CallObject(this));
            return __return;
        }
        public bool isDefaultNamespaceDeclaration() {
            // The result is read straight back as a boolean through CallBoolean; no value is
            // cached, so each call crosses into Java again.
            bool __return = isDefaultNamespaceDeclaration_mid2.CallBoolean(this);
            return __return;
        }
        public javax.xml.nameSpace.QName getName() {
            // The Attribute-side name comes back as a new javax.xml.nameSpace.QName wrapper around
            // the Java QName handle.
            javax.xml.nameSpace.QName __return = new javax.xml.nameSpace.QName(getName_mid3.CallObject(this));
            return __return;
        }
        public java.lang.String getValue() {
            java.lang.String __return = new java.lang.String(getValue_mid4.CallObject(this));
            return __return;
        }
        public java.lang.String getDTDType() {
            java.lang.String __return = new java.lang.String(getDTDType_mid5.CallObject(this));
            return __return;
        }
        public bool isSpecified() {
            bool __return = isSpecified_mid6.CallBoolean(this);
            return __return;
        }
        public Location getLocation() {
            // Location is an interface type, so the result is wrapped in LocationJNIImpl.
            LocationJNIImpl __return = new LocationJNIImpl(getLocation_mid7.CallObject(this));
            return __return;
        }
        public int getEventType() {
            // The int event-type code passes through unchanged, to be compared with the
            // XMLStreamConstants values.
            int __return = getEventType_mid8.CallInt(this);
            return __return;
        }
        public bool isStartElement() {
            bool __return = isStartElement_mid9.CallBoolean(this);
            return __return;
        }
        public bool isCharacters() {
            bool __return = isCharacters_mid10.CallBoolean(this);
            return __return;
        }
        public bool isEndElement() {
            bool __return = isEndElement_mid11.CallBoolean(this);
            return __return;
        }
        public bool isAttribute() {
            bool __return = isAttribute_mid12.CallBoolean(this);
            return __return;
        }
        public Characters asCharacters() {
            // Wrapper classes here follow the declared return type only: asCharacters gives a
            // CharactersJNIImpl whatever the Java object is, and the EndElement and StartElement
            // casts below work the same way.
            CharactersJNIImpl __return = new CharactersJNIImpl(asCharacters_mid13.CallObject(this));
            return __return;
        }
        public EndElement asEndElement() {
            EndElementJNIImpl __return = new EndElementJNIImpl(asEndElement_mid14.CallObject(this));
            return __return;
        }
        public StartElement asStartElement() {
            StartElementJNIImpl __return = new StartElementJNIImpl(asStartElement_mid15.CallObject(this));
            return __return;
        }
        public javax.xml.nameSpace.QName getSchemaType() {
            javax.xml.nameSpace.QName __return = new javax.xml.nameSpace.QName(getSchemaType_mid16.CallObject(this));
            return __return;
        }
        public bool isEndDocument() {
            bool __return = isEndDocument_mid17.CallBoolean(this);
            return __return;
        }
        public bool isEntityReference() {
            bool __return = isEntityReference_mid18.CallBoolean(this);
            return __return;
        }
        public bool isProcessingInstruction() {
            bool __return = isProcessingInstruction_mid19.CallBoolean(this);
            return __return;
        }
        public bool isStartDocument() {
            bool __return = isStartDocument_mid20.CallBoolean(this);
            return __return;
        }
        public void writeAsEncodedUnicode(java.io.Writer arg0) {
            // Passes the java.io.Writer through as the single argument the descriptor declares.
            writeAsEncodedUnicode_mid21.CallVoid(this, arg0);
        }
        public bool isNamespace() {
            // isNamespace queries Java on each call rather than returning a constant, even though
            // the wrapped class is Namespace.
            bool __return = isNamespace_mid22.CallBoolean(this);
            return __return;
        }

    }
}
