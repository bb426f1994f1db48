/*
 * Wraps a Java EndDocument event so C# code can use it through the EndDocument interface. The
 * static constructor resolves the Java interface once and caches sixteen method handles covering
 * the event queries. Each instance method invokes its handle on this object with an empty or
 * one-element argument array. Boolean and int results come back directly through CallBoolean and
 * CallInt. Object results are wrapped in the matching JNIImpl or wrapper class, so a caller never
 * handles raw JObject references.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.stream.events
{
    public sealed class EndDocumentJNIImpl : java.lang.Object, EndDocument
    {
        private static readonly JClass clazz;
        private static readonly JMethod getLocation_mid0;
        private static readonly JMethod getEventType_mid1;
        private static readonly JMethod isStartElement_mid2;
        private static readonly JMethod isCharacters_mid3;
        private static readonly JMethod isEndElement_mid4;
        private static readonly JMethod isAttribute_mid5;
        private static readonly JMethod asCharacters_mid6;
        private static readonly JMethod asEndElement_mid7;
        private static readonly JMethod asStartElement_mid8;
        private static readonly JMethod getSchemaType_mid9;
        private static readonly JMethod isEndDocument_mid10;
        private static readonly JMethod isEntityReference_mid11;
        private static readonly JMethod isProcessingInstruction_mid12;
        private static readonly JMethod isStartDocument_mid13;
        private static readonly JMethod writeAsEncodedUnicode_mid14;
        private static readonly JMethod isNamespace_mid15;
        static EndDocumentJNIImpl()
        {
            clazz = JClass.ForName("javax/xml/stream/events/EndDocument");
            // Every descriptor here takes no arguments except writeAsEncodedUnicode, whose single
            // parameter is a Writer.
            getLocation_mid0 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
            getEventType_mid1 = clazz.GetMethod("getEventType", "()I");
            isStartElement_mid2 = clazz.GetMethod("isStartElement", "()Z");
            isCharacters_mid3 = clazz.GetMethod("isCharacters", "()Z");
            isEndElement_mid4 = clazz.GetMethod("isEndElement", "()Z");
            isAttribute_mid5 = clazz.GetMethod("isAttribute", "()Z");
            // The three "as" methods return other event interfaces. Their wrappers below build
            // CharactersJNIImpl, EndElementJNIImpl and StartElementJNIImpl around whatever
            // reference the Java call returns.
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

        /// <summary>
        /// Wraps an existing Java event reference; all methods below query that one object.
        /// </summary>
        public EndDocumentJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }

        public javax.xml.stream.Location getLocation()
        {
            // The location reference is wrapped in LocationJNIImpl on every call, giving a new C#
            // object each time.
            javax.xml.stream.Location __ret = new javax.xml.stream.LocationJNIImpl(getLocation_mid0.CallObject (this, new object[]{}));
            return __ret;
        }

        public int getEventType()
        {
            // The int passes through unchanged; comparing it with event type constants is left to
            // the caller.
            int __ret = getEventType_mid1.CallInt (this, new object[]{});
            return __ret;
        }

        public bool isStartElement()
        {
            // Each "is" method below follows this shape: CallBoolean on its cached handle with no
            // arguments, with the result returned as a C# bool.
            bool __ret = isStartElement_mid2.CallBoolean (this, new object[]{});
            return __ret;
        }

        public bool isCharacters()
        {
            bool __ret = isCharacters_mid3.CallBoolean (this, new object[]{});
            return __ret;
        }

        public bool isEndElement()
        {
            bool __ret = isEndElement_mid4.CallBoolean (this, new object[]{});
            return __ret;
        }

        public bool isAttribute()
        {
            bool __ret = isAttribute_mid5.CallBoolean (this, new object[]{});
            return __ret;
        }

        public javax.xml.stream.events.Characters asCharacters()
        {
            // Wraps the returned reference as CharactersJNIImpl with no check here of the event's
            // kind. Whatever the Java method does for an EndDocument is what the caller gets.
            javax.xml.stream.events.Characters __ret = new javax.xml.stream.events.CharactersJNIImpl(asCharacters_mid6.CallObject (this, new object[]{}));
            return __ret;
        }

        public javax.xml.stream.events.EndElement asEndElement()
        {
            javax.xml.stream.events.EndElement __ret = new javax.xml.stream.events.EndElementJNIImpl(asEndElement_mid7.CallObject (this, new object[]{}));
            return __ret;
        }

        public javax.xml.stream.events.StartElement asStartElement()
        {
            javax.xml.stream.events.StartElement __ret = new javax.xml.stream.events.StartElementJNIImpl(asStartElement_mid8.CallObject (this, new object[]{}));
            return __ret;
        }

        public javax.xml.nameSpace.QName getSchemaType()
        {
            // Unlike the interface results, the QName is wrapped in the concrete
            // javax.xml.nameSpace.QName class, constructed from the returned reference.
            javax.xml.nameSpace.QName __ret = new javax.xml.nameSpace.QName(getSchemaType_mid9.CallObject (this, new object[]{}));
            return __ret;
        }

        public bool isEndDocument()
        {
            bool __ret = isEndDocument_mid10.CallBoolean (this, new object[]{});
            return __ret;
        }

        public bool isEntityReference()
        {
            bool __ret = isEntityReference_mid11.CallBoolean (this, new object[]{});
            return __ret;
        }

        public bool isProcessingInstruction()
        {
            bool __ret = isProcessingInstruction_mid12.CallBoolean (this, new object[]{});
            return __ret;
        }

        public bool isStartDocument()
        {
            bool __ret = isStartDocument_mid13.CallBoolean (this, new object[]{});
            return __ret;
        }

        public void writeAsEncodedUnicode(java.io.Writer arg0)
        {
            // The Writer is passed as given; the Java method produces the output and nothing is
            // returned.
            writeAsEncodedUnicode_mid14.CallVoid (this, new object[]{arg0});
        }

        public bool isNamespace()
        {
            bool __ret = isNamespace_mid15.CallBoolean (this, new object[]{});
            return __ret;
        }
    }
}
