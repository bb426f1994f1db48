/*
 * Wraps a Java Characters event from the StAX streaming API so .NET code can read it through the
 * Characters and XMLEvent interfaces. The static constructor runs once per type and resolves the
 * class handle and twenty method handles by name and JNI descriptor; if any lookup throws, the
 * type fails to initialise and cannot be used afterwards. Each instance method calls its cached
 * handle on the wrapped Java object and converts the result. Booleans and ints are returned
 * directly, and object results are wrapped in a fresh .NET wrapper.
 */
using Caffeine.Jni;

namespace javax.xml.stream.events {
    public sealed class CharactersJNIImpl : java.lang.Object, Characters, XMLEvent, XMLStreamConstants {
        /// <summary>
        /// Class handle shared by every instance and returned by the JClass property; all of the
        /// method handles below are looked up on it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Each field's numeric suffix follows the order of lookups in the static constructor, so
        /// adding a method needs both a field and a matching lookup line there.
        /// </summary>
        private static readonly JMethod getData_mid0;
        private static readonly JMethod isWhiteSpace_mid1;
        private static readonly JMethod isCData_mid2;
        private static readonly JMethod isIgnorableWhiteSpace_mid3;
        private static readonly JMethod getLocation_mid4;
        private static readonly JMethod getEventType_mid5;
        private static readonly JMethod isStartElement_mid6;
        private static readonly JMethod isCharacters_mid7;
        private static readonly JMethod isEndElement_mid8;
        private static readonly JMethod isAttribute_mid9;
        private static readonly JMethod asCharacters_mid10;
        private static readonly JMethod asEndElement_mid11;
        private static readonly JMethod asStartElement_mid12;
        private static readonly JMethod getSchemaType_mid13;
        private static readonly JMethod isEndDocument_mid14;
        private static readonly JMethod isEntityReference_mid15;
        private static readonly JMethod isProcessingInstruction_mid16;
        private static readonly JMethod isStartDocument_mid17;
        private static readonly JMethod writeAsEncodedUnicode_mid18;
        private static readonly JMethod isNamespace_mid19;
        static CharactersJNIImpl() {
            clazz = JClass.ForName("javax/xml/stream/events/Characters");
            getData_mid0 = clazz.GetMethod("getData", "()Ljava/lang/String;");
            isWhiteSpace_mid1 = clazz.GetMethod("isWhiteSpace", "()Z");
            isCData_mid2 = clazz.GetMethod("isCData", "()Z");
            isIgnorableWhiteSpace_mid3 = clazz.GetMethod("isIgnorableWhiteSpace", "()Z");
            getLocation_mid4 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
            getEventType_mid5 = clazz.GetMethod("getEventType", "()I");
            isStartElement_mid6 = clazz.GetMethod("isStartElement", "()Z");
            isCharacters_mid7 = clazz.GetMethod("isCharacters", "()Z");
            isEndElement_mid8 = clazz.GetMethod("isEndElement", "()Z");
            isAttribute_mid9 = clazz.GetMethod("isAttribute", "()Z");
            asCharacters_mid10 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
            asEndElement_mid11 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
            asStartElement_mid12 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
            getSchemaType_mid13 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
            isEndDocument_mid14 = clazz.GetMethod("isEndDocument", "()Z");
            isEntityReference_mid15 = clazz.GetMethod("isEntityReference", "()Z");
            isProcessingInstruction_mid16 = clazz.GetMethod("isProcessingInstruction", "()Z");
            isStartDocument_mid17 = clazz.GetMethod("isStartDocument", "()Z");
            // This is the only lookup with a parameter: one java.io.Writer in and void out, so
            // writeAsEncodedUnicode passes its argument straight through.
            writeAsEncodedUnicode_mid18 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
            isNamespace_mid19 = clazz.GetMethod("isNamespace", "()Z");
        }
        /// <summary>
        /// Wraps an existing Java object handle, such as one returned by asCharacters; the handle
        /// is passed to the base class as is.
        /// </summary>
        public CharactersJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public java.lang.String getData() {
            // The returned object handle is wrapped in a new java.lang.String wrapper, so each
            // call yields a distinct .NET object even when Java returns the same string.
            java.lang.String __return = new java.lang.String(getData_mid0.CallObject(this));
            return __return;
        }
        public bool isWhiteSpace() {
            bool __return = isWhiteSpace_mid1.CallBoolean(this);
            return __return;
        }
        public bool isCData() {
            bool __return = isCData_mid2.CallBoolean(this);
            return __return;
        }
        public bool isIgnorableWhiteSpace() {
            bool __return = isIgnorableWhiteSpace_mid3.CallBoolean(this);
            return __return;
        }
        public Location getLocation() {
            // Location is an interface, so the result is wrapped in the LocationJNIImpl class,
            // which implements it.
            LocationJNIImpl __return = new LocationJNIImpl(getLocation_mid4.CallObject(this));
            return __return;
        }
        public int getEventType() {
            // Returns the Java int event-type code unchanged; compare it with the constants of
            // XMLStreamConstants, which this class also implements.
            int __return = getEventType_mid5.CallInt(this);
            return __return;
        }
        public bool isStartElement() {
            bool __return = isStartElement_mid6.CallBoolean(this);
            return __return;
        }
        public bool isCharacters() {
            bool __return = isCharacters_mid7.CallBoolean(this);
            return __return;
        }
        public bool isEndElement() {
            bool __return = isEndElement_mid8.CallBoolean(this);
            return __return;
        }
        public bool isAttribute() {
            bool __return = isAttribute_mid9.CallBoolean(this);
            return __return;
        }
        public Characters asCharacters() {
            // The wrapper class is chosen from the declared return type, not from the runtime Java
            // type: asCharacters always yields a CharactersJNIImpl, asEndElement an
            // EndElementJNIImpl and asStartElement a StartElementJNIImpl.
            CharactersJNIImpl __return = new CharactersJNIImpl(asCharacters_mid10.CallObject(this));
            return __return;
        }
        public EndElement asEndElement() {
            EndElementJNIImpl __return = new EndElementJNIImpl(asEndElement_mid11.CallObject(this));
            return __return;
        }
        public StartElement asStartElement() {
            StartElementJNIImpl __return = new StartElementJNIImpl(asStartElement_mid12.CallObject(this));
            return __return;
        }
        public javax.xml.nameSpace.QName getSchemaType() {
            // The result is wrapped in the concrete javax.xml.nameSpace.QName class rather than in
            // an interface wrapper.
            javax.xml.nameSpace.QName __return = new javax.xml.nameSpace.QName(getSchemaType_mid13.CallObject(this));
            return __return;
        }
        public bool isEndDocument() {
            bool __return = isEndDocument_mid14.CallBoolean(this);
            return __return;
        }
        public bool isEntityReference() {
            bool __return = isEntityReference_mid15.CallBoolean(this);
            return __return;
        }
        public bool isProcessingInstruction() {
            bool __return = isProcessingInstruction_mid16.CallBoolean(this);
            return __return;
        }
        public bool isStartDocument() {
            bool __return = isStartDocument_mid17.CallBoolean(this);
            return __return;
        }
        public void writeAsEncodedUnicode(java.io.Writer arg0) {
            writeAsEncodedUnicode_mid18.CallVoid(this, arg0);
        }
        public bool isNamespace() {
            bool __return = isNamespace_mid19.CallBoolean(this);
            return __return;
        }

    }
}
