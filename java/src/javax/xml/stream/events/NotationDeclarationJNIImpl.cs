/*
 * Wraps an existing Java object that implements javax.xml.stream.events.NotationDeclaration so it
 * can be used through the C# NotationDeclaration and XMLEvent interfaces. The static constructor
 * resolves nineteen method handles against the Java interface, not a concrete class, so the calls
 * dispatch to whatever implementing object the wrapper holds. The only constructor takes a
 * JObject, and the class is sealed, so this type can wrap Java objects but never create one. Every
 * method is a single call on its handle: primitive results return directly, and object results are
 * wrapped in the matching C# wrapper type.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.xml.stream.events
{
    public sealed class NotationDeclarationJNIImpl : java.lang.Object, NotationDeclaration, XMLEvent, XMLStreamConstants
    {
        private static readonly JClass clazz;
        private static readonly JMethod getName_mid0;
        private static readonly JMethod getPublicId_mid1;
        private static readonly JMethod getSystemId_mid2;
        private static readonly JMethod getLocation_mid3;
        private static readonly JMethod getEventType_mid4;
        private static readonly JMethod isStartElement_mid5;
        private static readonly JMethod isCharacters_mid6;
        private static readonly JMethod isEndElement_mid7;
        private static readonly JMethod isAttribute_mid8;
        private static readonly JMethod asCharacters_mid9;
        private static readonly JMethod asEndElement_mid10;
        private static readonly JMethod asStartElement_mid11;
        private static readonly JMethod getSchemaType_mid12;
        private static readonly JMethod isEndDocument_mid13;
        private static readonly JMethod isEntityReference_mid14;
        private static readonly JMethod isProcessingInstruction_mid15;
        private static readonly JMethod isStartDocument_mid16;
        private static readonly JMethod writeAsEncodedUnicode_mid17;
        private static readonly JMethod isNamespace_mid18;

        static NotationDeclarationJNIImpl()
        {
            clazz = JClass.ForName("javax/xml/stream/events/NotationDeclaration");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            getPublicId_mid1 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
            getSystemId_mid2 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            getLocation_mid3 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
            getEventType_mid4 = clazz.GetMethod("getEventType", "()I");
            // Z is a Java boolean; every is* method below uses this ()Z form and returns the Java
            // answer unchanged.
            isStartElement_mid5 = clazz.GetMethod("isStartElement", "()Z");
            isCharacters_mid6 = clazz.GetMethod("isCharacters", "()Z");
            isEndElement_mid7 = clazz.GetMethod("isEndElement", "()Z");
            isAttribute_mid8 = clazz.GetMethod("isAttribute", "()Z");
            // The three as* handles return the Java object typed as Characters, EndElement or
            // StartElement, which the C# methods wrap in CharactersJNIImpl, EndElementJNIImpl or
            // StartElementJNIImpl.
            asCharacters_mid9 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
            asEndElement_mid10 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
            asStartElement_mid11 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
            // Returns a QName object, which getSchemaType wraps through the QName(JObject)
            // constructor rather than a JNIImpl wrapper.
            getSchemaType_mid12 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
            isEndDocument_mid13 = clazz.GetMethod("isEndDocument", "()Z");
            isEntityReference_mid14 = clazz.GetMethod("isEntityReference", "()Z");
            isProcessingInstruction_mid15 = clazz.GetMethod("isProcessingInstruction", "()Z");
            isStartDocument_mid16 = clazz.GetMethod("isStartDocument", "()Z");
            // Takes a java.io.Writer and returns nothing, so the call below uses CallVoid.
            writeAsEncodedUnicode_mid17 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
            isNamespace_mid18 = clazz.GetMethod("isNamespace", "()Z");
        }

        /// <summary>
        /// Wraps a Java reference obtained elsewhere; this is the only way to get an instance of
        /// this class.
        /// </summary>
        public NotationDeclarationJNIImpl(JObject other) : base(other) { }

        public static JClass JClass { get { return clazz; } }

        /// <summary>
        /// getName, getPublicId and getSystemId each wrap the returned Java string reference in a
        /// new java.lang.String wrapper on every call.
        /// </summary>
        public java.lang.String getName()
        {
            java.lang.String temp = new java.lang.String(getName_mid0.CallObject(this));
            return temp;
        }

        public java.lang.String getPublicId()
        {
            java.lang.String temp = new java.lang.String(getPublicId_mid1.CallObject(this));
            return temp;
        }

        public java.lang.String getSystemId()
        {
            java.lang.String temp = new java.lang.String(getSystemId_mid2.CallObject(this));
            return temp;
        }

        public Location getLocation()
        {
            // The Location result is wrapped in LocationJNIImpl and returned through the Location
            // interface.
            LocationJNIImpl temp = new LocationJNIImpl(getLocation_mid3.CallObject(this));
            return temp;
        }

        public int getEventType()
        {
            // The int comes straight from the Java getEventType, with no mapping on the C# side.
            int temp = getEventType_mid4.CallInt(this);
            return temp;
        }

        public bool isStartElement()
        {
            bool temp = isStartElement_mid5.CallBoolean(this);
            return temp;
        }

        public bool isCharacters()
        {
            bool temp = isCharacters_mid6.CallBoolean(this);
            return temp;
        }

        public bool isEndElement()
        {
            bool temp = isEndElement_mid7.CallBoolean(this);
            return temp;
        }

        public bool isAttribute()
        {
            bool temp = isAttribute_mid8.CallBoolean(this);
            return temp;
        }

        public Characters asCharacters()
        {
            CharactersJNIImpl temp = new CharactersJNIImpl(asCharacters_mid9.CallObject(this));
            return temp;
        }

        public EndElement asEndElement()
        {
            EndElementJNIImpl temp = new EndElementJNIImpl(asEndElement_mid10.CallObject(this));
            return temp;
        }

        public StartElement asStartElement()
        {
            StartElementJNIImpl temp = new StartElementJNIImpl(asStartElement_mid11.CallObject(this));
            return temp;
        }

        public javax.xml.nameSpace.QName getSchemaType()
        {
            javax.xml.nameSpace.QName temp = new javax.xml.nameSpace.QName(getSchemaType_mid12.CallObject(this));
            return temp;
        }

        public bool isEndDocument()
        {
            bool temp = isEndDocument_mid13.CallBoolean(this);
            return temp;
        }

        public bool isEntityReference()
        {
            bool temp = isEntityReference_mid14.CallBoolean(this);
            return temp;
        }

        public bool isProcessingInstruction()
        {
            bool temp = isProcessingInstruction_mid15.CallBoolean(this);
            return temp;
        }

        public bool isStartDocument()
        {
            bool temp = isStartDocument_mid16.CallBoolean(this);
            return temp;
        }

        /// <summary>
        /// The Writer is forwarded as the Java argument; whatever the Java implementation writes
        /// goes to that Writer, and no value comes back.
        /// </summary>
        public void writeAsEncodedUnicode(java.io.Writer arg0)
        {
            writeAsEncodedUnicode_mid17.CallVoid(this, arg0);
        }

        public bool isNamespace()
        {
            // isNamespace is resolved last, at handle 18, and follows the same ()Z pattern as the
            // other tests.
            bool temp = isNamespace_mid18.CallBoolean(this);
            return temp;
        }
    }
}
