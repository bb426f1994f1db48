/*
 * Wraps a Java ProcessingInstruction event from the StAX streaming API so .NET code can read its
 * target and data and treat it as any XMLEvent. The static constructor resolves the class handle
 * and eighteen method handles once, before the type is first used; a failing lookup leaves the
 * type unusable. Each instance method calls its cached handle on the wrapped object. Primitive
 * results are returned directly, and object results are wrapped in new .NET wrappers.
 */
using Caffeine.Jni;

namespace javax.xml.stream.events {
    public sealed class ProcessingInstructionJNIImpl : java.lang.Object, ProcessingInstruction, XMLEvent, XMLStreamConstants {
        /// <summary>
        /// Class handle shared by every instance and exposed through the JClass property; all
        /// method handles are resolved from it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Only getTarget and getData belong to ProcessingInstruction itself; the handles after
        /// them serve the inherited XMLEvent methods.
        /// </summary>
        private static readonly JMethod getTarget_mid0;
        private static readonly JMethod getData_mid1;
        private static readonly JMethod getLocation_mid2;
        private static readonly JMethod getEventType_mid3;
        private static readonly JMethod isStartElement_mid4;
        private static readonly JMethod isCharacters_mid5;
        private static readonly JMethod isEndElement_mid6;
        private static readonly JMethod isAttribute_mid7;
        private static readonly JMethod asCharacters_mid8;
        private static readonly JMethod asEndElement_mid9;
        private static readonly JMethod asStartElement_mid10;
        private static readonly JMethod getSchemaType_mid11;
        private static readonly JMethod isEndDocument_mid12;
        private static readonly JMethod isEntityReference_mid13;
        private static readonly JMethod isProcessingInstruction_mid14;
        private static readonly JMethod isStartDocument_mid15;
        private static readonly JMethod writeAsEncodedUnicode_mid16;
        private static readonly JMethod isNamespace_mid17;
        static ProcessingInstructionJNIImpl() {
            clazz = JClass.ForName("javax/xml/stream/events/ProcessingInstruction");
            // Both getTarget and getData use ()Ljava/lang/String;, which means no arguments and a
            // String result.
            getTarget_mid0 = clazz.GetMethod("getTarget", "()Ljava/lang/String;");
            getData_mid1 = clazz.GetMethod("getData", "()Ljava/lang/String;");
            getLocation_mid2 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
            getEventType_mid3 = clazz.GetMethod("getEventType", "()I");
            isStartElement_mid4 = clazz.GetMethod("isStartElement", "()Z");
            isCharacters_mid5 = clazz.GetMethod("isCharacters", "()Z");
            isEndElement_mid6 = clazz.GetMethod("isEndElement", "()Z");
            isAttribute_mid7 = clazz.GetMethod("isAttribute", "()Z");
            asCharacters_mid8 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
            asEndElement_mid9 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
            asStartElement_mid10 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
            getSchemaType_mid11 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
            isEndDocument_mid12 = clazz.GetMethod("isEndDocument", "()Z");
            isEntityReference_mid13 = clazz.GetMethod("isEntityReference", "()Z");
            isProcessingInstruction_mid14 = clazz.GetMethod("isProcessingInstruction", "()Z");
            isStartDocument_mid15 = clazz.GetMethod("isStartDocument", "()Z");
            writeAsEncodedUnicode_mid16 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
            isNamespace_mid17 = clazz.GetMethod("isNamespace", "()Z");
        }
        /// <summary>
        /// Wraps a Java object handle obtained elsewhere; because this is the only constructor,
        /// this class never creates instances on the Java side.
        /// </summary>
        public ProcessingInstructionJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public java.lang.String getTarget() {
            // Returns a new java.lang.String wrapper around the returned handle on every call, so
            // results are not reference-equal across calls.
            java.lang.String __return = new java.lang.String(getTarget_mid0.CallObject(this));
            return __return;
        }
        public java.lang.String getData() {
            java.lang.String __return = new java.lang.String(getData_mid1.CallObject(this));
            return __return;
        }
        public Location getLocation() {
            // Location is an interface, so the result is wrapped in the LocationJNIImpl class.
            LocationJNIImpl __return = new LocationJNIImpl(getLocation_mid2.CallObject(this));
            return __return;
        }
        public int getEventType() {
            // Returns the raw int event code; compare it with the XMLStreamConstants values this
            // class implements.
            int __return = getEventType_mid3.CallInt(this);
            return __return;
        }
        public bool isStartElement() {
            bool __return = isStartElement_mid4.CallBoolean(this);
            return __return;
        }
        public bool isCharacters() {
            bool __return = isCharacters_mid5.CallBoolean(this);
            return __return;
        }
        public bool isEndElement() {
            bool __return = isEndElement_mid6.CallBoolean(this);
            return __return;
        }
        public bool isAttribute() {
            bool __return = isAttribute_mid7.CallBoolean(this);
            return __return;
        }
        public Characters asCharacters() {
            // The wrapper type follows the declared return type: this method always yields a
            // CharactersJNIImpl, and the next two yield an EndElementJNIImpl and a
            // StartElementJNIImpl, whatever the Java object is.
            CharactersJNIImpl __return = new CharactersJNIImpl(asCharacters_mid8.CallObject(this));
            return __return;
        }
        public EndElement asEndElement() {
            EndElementJNIImpl __return = new EndElementJNIImpl(asEndElement_mid9.CallObject(this));
            return __return;
        }
        public StartElement asStartElement() {
            StartElementJNIImpl __return = new StartElementJNIImpl(asStartElement_mid10.CallObject(this));
            return __return;
        }
        public javax.xml.nameSpace.QName getSchemaType() {
            // The result is wrapped in the concrete QName class rather than in an interface
            // wrapper.
            javax.xml.nameSpace.QName __return = new javax.xml.nameSpace.QName(getSchemaType_mid11.CallObject(this));
            return __return;
        }
        public bool isEndDocument() {
            bool __return = isEndDocument_mid12.CallBoolean(this);
            return __return;
        }
        public bool isEntityReference() {
            bool __return = isEntityReference_mid13.CallBoolean(this);
            return __return;
        }
        public bool isProcessingInstruction() {
            // The answer is not computed locally even though the wrapped type is known; each call
            // goes to Java.
            bool __return = isProcessingInstruction_mid14.CallBoolean(this);
            return __return;
        }
        public bool isStartDocument() {
            bool __return = isStartDocument_mid15.CallBoolean(this);
            return __return;
        }
        public void writeAsEncodedUnicode(java.io.Writer arg0) {
            // Hands the Writer to Java as the single argument its descriptor declares; the result
            // is void.
            writeAsEncodedUnicode_mid16.CallVoid(this, arg0);
        }
        public bool isNamespace() {
            bool __return = isNamespace_mid17.CallBoolean(this);
            return __return;
        }

    }
}
