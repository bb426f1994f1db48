/*
 * Wraps a Java object that implements the StartDocument event interface, exposing both its
 * document-level queries and the general event methods. Its only constructor takes an existing
 * JObject, so instances come from wrapping a Java reference, not from creating a new Java event.
 * The static constructor resolves all 22 method handles against the interface class, and each
 * public method forwards to the wrapped object through one handle. Bool and int results pass back
 * unchanged, while object results are wrapped: interface types in their JNIImpl classes, and QName
 * and String in their own classes.
 */
namespace javax.xml.stream.events {
    using System;
    using Caffeine.Jni;

    public sealed class StartDocumentJNIImpl : java.lang.Object, StartDocument {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.xml.stream.events.StartDocument.</summary>
        public static JClass JClass { get { return clazz; } }
 
        static StartDocumentJNIImpl() {
            // Handles come from the interface rather than from an implementing class; JNI instance
            // calls still dispatch to the actual class of the wrapped object.
            clazz = JClass.ForName("javax/xml/stream/events/StartDocument");
            getCharacterEncodingScheme_mid0 = clazz.GetMethod("getCharacterEncodingScheme", "()Ljava/lang/String;");
            isStandalone_mid1 = clazz.GetMethod("isStandalone", "()Z");
            standaloneSet_mid2 = clazz.GetMethod("standaloneSet", "()Z");
            getVersion_mid3 = clazz.GetMethod("getVersion", "()Ljava/lang/String;");
            getSystemId_mid4 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            encodingSet_mid5 = clazz.GetMethod("encodingSet", "()Z");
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
        /// Wraps the given Java reference; no Java constructor is resolved for this type, so it
        /// cannot create Java events itself.
        /// </summary>
        public StartDocumentJNIImpl(JObject other) : base(other) {}

        /// <summary>
        /// The numeric suffixes follow the lookup order in the static constructor, mid0 through
        /// mid21.
        /// </summary>
        private static readonly JMethod getCharacterEncodingScheme_mid0;
        private static readonly JMethod isStandalone_mid1;
        private static readonly JMethod standaloneSet_mid2;
        private static readonly JMethod getVersion_mid3;
        private static readonly JMethod getSystemId_mid4;
        private static readonly JMethod encodingSet_mid5;
        private static readonly JMethod getLocation_mid6;
        private static readonly JMethod getEventType_mid7;
        private static readonly JMethod isStartElement_mid8;
        private static readonly JMethod isCharacters_mid9;
        private static readonly JMethod isEndElement_mid10;
        private static readonly JMethod isAttribute_mid11;
        private static readonly JMethod asCharacters_mid12;
        private static readonly JMethod asEndElement_mid13;
        private static readonly JMethod asStartElement_mid14;
        private static readonly JMethod getSchemaType_mid15;
        private static readonly JMethod isEndDocument_mid16;
        private static readonly JMethod isEntityReference_mid17;
        private static readonly JMethod isProcessingInstruction_mid18;
        private static readonly JMethod isStartDocument_mid19;
        private static readonly JMethod writeAsEncodedUnicode_mid20;
        private static readonly JMethod isNamespace_mid21;

        public java.lang.String getCharacterEncodingScheme() {
            // Each String result is a new wrapper created on every call.
            java.lang.String __ret = new java.lang.String(getCharacterEncodingScheme_mid0.CallObject(this));
            return __ret;
        }
        public bool isStandalone() {
            bool __ret = isStandalone_mid1.CallBoolean(this);
            return __ret;
        }
        public bool standaloneSet() {
            // Read through its own handle, separately from isStandalone, so the two booleans are
            // fetched by two separate Java calls.
            bool __ret = standaloneSet_mid2.CallBoolean(this);
            return __ret;
        }
        public java.lang.String getVersion() {
            java.lang.String __ret = new java.lang.String(getVersion_mid3.CallObject(this));
            return __ret;
        }
        public java.lang.String getSystemId() {
            java.lang.String __ret = new java.lang.String(getSystemId_mid4.CallObject(this));
            return __ret;
        }
        public bool encodingSet() {
            bool __ret = encodingSet_mid5.CallBoolean(this);
            return __ret;
        }
        public Location getLocation() {
            // Location is an interface type here, so the reference is wrapped in LocationJNIImpl
            // to give the caller a concrete object.
            LocationJNIImpl __ret = new LocationJNIImpl(getLocation_mid6.CallObject(this));
            return __ret;
        }
        public int getEventType() {
            // The event type is the raw int code from Java, returned without being mapped to any
            // .NET enum.
            int __ret = getEventType_mid7.CallInt(this);
            return __ret;
        }
        public bool isStartElement() {
            // The is- tests each make one Java call and return its boolean directly; nothing is
            // cached between calls.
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
            // The as- methods wrap whatever reference the Java call returns in the matching
            // JNIImpl class, with no check on the .NET side before wrapping.
            CharactersJNIImpl __ret = new CharactersJNIImpl(asCharacters_mid12.CallObject(this));
            return __ret;
        }
        public EndElement asEndElement() {
            EndElementJNIImpl __ret = new EndElementJNIImpl(asEndElement_mid13.CallObject(this));
            return __ret;
        }
        public StartElement asStartElement() {
            StartElementJNIImpl __ret = new StartElementJNIImpl(asStartElement_mid14.CallObject(this));
            return __ret;
        }
        public javax.xml.nameSpace.QName getSchemaType() {
            // QName is wrapped with its own class rather than a JNIImpl, unlike the
            // interface-typed results above.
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
            // The Writer is passed straight to Java, which does the writing; nothing is returned.
            writeAsEncodedUnicode_mid20.CallVoid(this, arg0);
        }
        public bool isNamespace() {
            // The last of the event-kind tests; like the others, it returns the Java boolean
            // unchanged.
            bool __ret = isNamespace_mid21.CallBoolean(this);
            return __ret;
        }
    }
}
