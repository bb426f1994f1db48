/*
 * Exposes a Java StAX end-element event to C# by forwarding each interface method through JNI to
 * the wrapped Java object. The static constructor resolves the Java interface once and caches one
 * method handle per forwarded method, found by name and JNI type descriptor, and every instance
 * shares those handles. Each method invokes its cached handle on this, using the Call variant that
 * matches the descriptor's return code. Any object result is wrapped in a fresh C# wrapper. No
 * method keeps state between calls, so they can be called in any order.
 */
namespace javax.xml.stream.events {
    using System;
    using Caffeine.Jni;

    public sealed class EndElementJNIImpl : java.lang.Object, EndElement, XMLEvent, XMLStreamConstants {
        /// <summary>
        /// Java class object for the EndElement interface, resolved once and shared by all
        /// instances and by every method lookup below.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Cached method handles, one per forwarded method; the numeric suffix follows the lookup
        /// order in the static constructor and carries no other meaning.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getName_mid0;
        private static readonly Caffeine.Jni.JMethod getNamespaces_mid1;
        private static readonly Caffeine.Jni.JMethod getLocation_mid2;
        private static readonly Caffeine.Jni.JMethod getEventType_mid3;
        private static readonly Caffeine.Jni.JMethod isStartElement_mid4;
        private static readonly Caffeine.Jni.JMethod isCharacters_mid5;
        private static readonly Caffeine.Jni.JMethod isEndElement_mid6;
        private static readonly Caffeine.Jni.JMethod isAttribute_mid7;
        private static readonly Caffeine.Jni.JMethod asCharacters_mid8;
        private static readonly Caffeine.Jni.JMethod asEndElement_mid9;
        private static readonly Caffeine.Jni.JMethod asStartElement_mid10;
        private static readonly Caffeine.Jni.JMethod getSchemaType_mid11;
        private static readonly Caffeine.Jni.JMethod isEndDocument_mid12;
        private static readonly Caffeine.Jni.JMethod isEntityReference_mid13;
        private static readonly Caffeine.Jni.JMethod isProcessingInstruction_mid14;
        private static readonly Caffeine.Jni.JMethod isStartDocument_mid15;
        private static readonly Caffeine.Jni.JMethod writeAsEncodedUnicode_mid16;
        private static readonly Caffeine.Jni.JMethod isNamespace_mid17;

        /// <summary>
        /// Runs once, before the first instance or static member is used; if any lookup here
        /// throws, the runtime reports a TypeInitializationException and the type stays unusable
        /// afterwards.
        /// </summary>
        static EndElementJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/events/EndElement");
            // A descriptor such as "()Ljavax/xml/namespace/QName;" reads as no parameters,
            // returning an object of that class; "()Z" returns a boolean and "()I" an int, which
            // is why the matching methods below use CallBoolean and CallInt.
            getName_mid0 = clazz.GetMethod("getName", "()Ljavax/xml/namespace/QName;");
            getNamespaces_mid1 = clazz.GetMethod("getNamespaces", "()Ljava/util/Iterator;");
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
            // "(Ljava/io/Writer;)V" takes one Writer and returns nothing, so the forwarding method
            // passes a one-element argument array to CallVoid.
            writeAsEncodedUnicode_mid16 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
            isNamespace_mid17 = clazz.GetMethod("isNamespace", "()Z");
        }

        /// <summary>
        /// Wraps an existing Java reference without checking its type here; the reference must
        /// implement EndElement, because every forwarding call dispatches the cached EndElement
        /// handles against it.
        /// </summary>
        public EndElementJNIImpl(JObject other) : base(other) {
        }

        /// <summary>
        /// Static access to the cached class object; reading it also triggers the static
        /// constructor.
        /// </summary>
        public static JClass JClass { get { return clazz; } }

        public javax.xml.nameSpace.QName getName() {
            // Each call builds a new QName wrapper around the returned reference, so two calls
            // always yield distinct C# objects.
            javax.xml.nameSpace.QName _result = new javax.xml.nameSpace.QName(getName_mid0.CallObject(this));
            return _result;
        }

        public java.util.Iterator getNamespaces() {
            // The declared return type is the Iterator interface, while the concrete object is an
            // IteratorJNIImpl around the returned Java reference.
            java.util.IteratorJNIImpl _result = new java.util.IteratorJNIImpl(getNamespaces_mid1.CallObject(this));
            return _result;
        }

        public Location getLocation() {
            LocationJNIImpl _result = new LocationJNIImpl(getLocation_mid2.CallObject(this));
            return _result;
        }

        public int getEventType() {
            int _result = getEventType_mid3.CallInt(this);
            return _result;
        }

        public bool isStartElement() {
            bool _result = isStartElement_mid4.CallBoolean(this);
            return _result;
        }

        public bool isCharacters() {
            bool _result = isCharacters_mid5.CallBoolean(this);
            return _result;
        }

        public bool isEndElement() {
            bool _result = isEndElement_mid6.CallBoolean(this);
            return _result;
        }

        public bool isAttribute() {
            bool _result = isAttribute_mid7.CallBoolean(this);
            return _result;
        }

        public Characters asCharacters() {
            CharactersJNIImpl _result = new CharactersJNIImpl(asCharacters_mid8.CallObject(this));
            return _result;
        }

        public EndElement asEndElement() {
            // Wraps the result in a new instance of this same class, so the returned object uses
            // the same cached handles as this one.
            EndElementJNIImpl _result = new EndElementJNIImpl(asEndElement_mid9.CallObject(this));
            return _result;
        }

        public StartElement asStartElement() {
            StartElementJNIImpl _result = new StartElementJNIImpl(asStartElement_mid10.CallObject(this));
            return _result;
        }

        public javax.xml.nameSpace.QName getSchemaType() {
            javax.xml.nameSpace.QName _result = new javax.xml.nameSpace.QName(getSchemaType_mid11.CallObject(this));
            return _result;
        }

        public bool isEndDocument() {
            bool _result = isEndDocument_mid12.CallBoolean(this);
            return _result;
        }

        public bool isEntityReference() {
            bool _result = isEntityReference_mid13.CallBoolean(this);
            return _result;
        }

        public bool isProcessingInstruction() {
            bool _result = isProcessingInstruction_mid14.CallBoolean(this);
            return _result;
        }

        public bool isStartDocument() {
            bool _result = isStartDocument_mid15.CallBoolean(this);
            return _result;
        }

        public void writeAsEncodedUnicode(java.io.Writer arg0) {
            // arg0 is the sole element of the argument array; the count and order must match the
            // descriptor cached in the static constructor.
            writeAsEncodedUnicode_mid16.CallVoid(this, new object[] {arg0});
        }

        public bool isNamespace() {
            bool _result = isNamespace_mid17.CallBoolean(this);
            return _result;
        }
    }
}
