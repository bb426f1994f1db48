/*
 * Forwards every abstract operation of the C# XMLInputFactory base to a Java XMLInputFactory
 * object through JNI. The static constructor runs once, before the first use of the class. It
 * resolves the Java class and caches one method handle per overload, each chosen by name plus full
 * JNI descriptor because many overloads share a name. Each override packs its arguments into an
 * object array in descriptor order and invokes the cached handle on this object. It then wraps any
 * returned reference in the matching JNIImpl wrapper, so callers only see the C# interface types.
 * This class extends the abstract factory type rather than java.lang.Object and exposes no JClass
 * property.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.stream
{
    public sealed class XMLInputFactoryJNIImpl : XMLInputFactory
    {
        /// <summary>
        /// Read only in the static constructor, to look up the method handles below; no accessor
        /// exposes it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Each field is tied to its Java method only by the GetMethod call that assigns it, so
        /// adding a method means adding a field and a lookup together.
        /// </summary>
        private static readonly JMethod setProperty_mid0;
        private static readonly JMethod getProperty_mid1;
        private static readonly JMethod setXMLReporter_mid4;
        private static readonly JMethod createFilteredReader_mid7;
        private static readonly JMethod createFilteredReader_mid8;
        private static readonly JMethod createXMLEventReader_mid9;
        private static readonly JMethod createXMLEventReader_mid10;
        private static readonly JMethod createXMLEventReader_mid11;
        private static readonly JMethod createXMLEventReader_mid12;
        private static readonly JMethod createXMLEventReader_mid13;
        private static readonly JMethod createXMLEventReader_mid14;
        private static readonly JMethod createXMLEventReader_mid15;
        private static readonly JMethod createXMLStreamReader_mid16;
        private static readonly JMethod createXMLStreamReader_mid17;
        private static readonly JMethod createXMLStreamReader_mid18;
        private static readonly JMethod createXMLStreamReader_mid19;
        private static readonly JMethod createXMLStreamReader_mid20;
        private static readonly JMethod createXMLStreamReader_mid21;
        private static readonly JMethod getEventAllocator_mid22;
        private static readonly JMethod getXMLReporter_mid23;
        private static readonly JMethod getXMLResolver_mid24;
        private static readonly JMethod isPropertySupported_mid25;
        private static readonly JMethod setEventAllocator_mid26;
        private static readonly JMethod setXMLResolver_mid27;
        static XMLInputFactoryJNIImpl()
        {
            clazz = JClass.ForName("javax/xml/stream/XMLInputFactory");
            // In these descriptors each L...; part names a Java class parameter or return, V is
            // void and Z is boolean. The Call variant used by each wrapper below must agree with
            // the final return part.
            setProperty_mid0 = clazz.GetMethod("setProperty", "(Ljava/lang/String;Ljava/lang/Object;)V");
            getProperty_mid1 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
            setXMLReporter_mid4 = clazz.GetMethod("setXMLReporter", "(Ljavax/xml/stream/XMLReporter;)V");
            // The two createFilteredReader overloads differ only in their descriptors. One is the
            // stream-reader form with a StreamFilter and the other the event-reader form with an
            // EventFilter, and each is stored in its own field.
            createFilteredReader_mid7 = clazz.GetMethod("createFilteredReader", "(Ljavax/xml/stream/XMLStreamReader;Ljavax/xml/stream/StreamFilter;)Ljavax/xml/stream/XMLStreamReader;");
            createFilteredReader_mid8 = clazz.GetMethod("createFilteredReader", "(Ljavax/xml/stream/XMLEventReader;Ljavax/xml/stream/EventFilter;)Ljavax/xml/stream/XMLEventReader;");
            createXMLEventReader_mid9 = clazz.GetMethod("createXMLEventReader", "(Ljavax/xml/transform/Source;)Ljavax/xml/stream/XMLEventReader;");
            createXMLEventReader_mid10 = clazz.GetMethod("createXMLEventReader", "(Ljava/io/InputStream;)Ljavax/xml/stream/XMLEventReader;");
            // This overload and the next take the same two types in opposite order. In the StAX
            // API the first is an input stream with an encoding name and the second a system ID
            // followed by the stream, so the descriptor order decides which Java method runs.
            createXMLEventReader_mid11 = clazz.GetMethod("createXMLEventReader", "(Ljava/io/InputStream;Ljava/lang/String;)Ljavax/xml/stream/XMLEventReader;");
            createXMLEventReader_mid12 = clazz.GetMethod("createXMLEventReader", "(Ljava/lang/String;Ljava/io/InputStream;)Ljavax/xml/stream/XMLEventReader;");
            createXMLEventReader_mid13 = clazz.GetMethod("createXMLEventReader", "(Ljava/io/Reader;)Ljavax/xml/stream/XMLEventReader;");
            createXMLEventReader_mid14 = clazz.GetMethod("createXMLEventReader", "(Ljava/lang/String;Ljava/io/Reader;)Ljavax/xml/stream/XMLEventReader;");
            // Builds an event reader on top of an existing stream reader rather than on raw input.
            createXMLEventReader_mid15 = clazz.GetMethod("createXMLEventReader", "(Ljavax/xml/stream/XMLStreamReader;)Ljavax/xml/stream/XMLEventReader;");
            // Six stream-reader overloads follow. They cover the same input kinds as the
            // event-reader group, except building from an existing XMLStreamReader.
            createXMLStreamReader_mid16 = clazz.GetMethod("createXMLStreamReader", "(Ljava/io/Reader;)Ljavax/xml/stream/XMLStreamReader;");
            createXMLStreamReader_mid17 = clazz.GetMethod("createXMLStreamReader", "(Ljavax/xml/transform/Source;)Ljavax/xml/stream/XMLStreamReader;");
            createXMLStreamReader_mid18 = clazz.GetMethod("createXMLStreamReader", "(Ljava/io/InputStream;)Ljavax/xml/stream/XMLStreamReader;");
            createXMLStreamReader_mid19 = clazz.GetMethod("createXMLStreamReader", "(Ljava/io/InputStream;Ljava/lang/String;)Ljavax/xml/stream/XMLStreamReader;");
            createXMLStreamReader_mid20 = clazz.GetMethod("createXMLStreamReader", "(Ljava/lang/String;Ljava/io/InputStream;)Ljavax/xml/stream/XMLStreamReader;");
            createXMLStreamReader_mid21 = clazz.GetMethod("createXMLStreamReader", "(Ljava/lang/String;Ljava/io/Reader;)Ljavax/xml/stream/XMLStreamReader;");
            getEventAllocator_mid22 = clazz.GetMethod("getEventAllocator", "()Ljavax/xml/stream/util/XMLEventAllocator;");
            getXMLReporter_mid23 = clazz.GetMethod("getXMLReporter", "()Ljavax/xml/stream/XMLReporter;");
            getXMLResolver_mid24 = clazz.GetMethod("getXMLResolver", "()Ljavax/xml/stream/XMLResolver;");
            isPropertySupported_mid25 = clazz.GetMethod("isPropertySupported", "(Ljava/lang/String;)Z");
            setEventAllocator_mid26 = clazz.GetMethod("setEventAllocator", "(Ljavax/xml/stream/util/XMLEventAllocator;)V");
            setXMLResolver_mid27 = clazz.GetMethod("setXMLResolver", "(Ljavax/xml/stream/XMLResolver;)V");
        }

        /// <summary>
        /// Wraps an existing Java factory reference passed in by the caller; every override acts on
        /// it.
        /// </summary>
        public XMLInputFactoryJNIImpl(JObject other) : base(other) { }
        public override void setProperty(java.lang.String arg0, java.lang.Object arg1)
        {
            // Both arguments pass as given, and there is no result, so CallVoid is used; this
            // wrapper keeps no copy of the setting.
            setProperty_mid0.CallVoid (this, new object[]{arg0, arg1});
        }

        public override java.lang.Object getProperty(java.lang.String arg0)
        {
            // A property value can be of any Java type, so it is wrapped as a plain
            // java.lang.Object; callers needing a specific type must convert it themselves.
            java.lang.Object __ret = new java.lang.Object(getProperty_mid1.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public override void setXMLReporter(XMLReporter arg0)
        {
            setXMLReporter_mid4.CallVoid (this, new object[]{arg0});
        }

        public override XMLStreamReader createFilteredReader(XMLStreamReader arg0, StreamFilter arg1)
        {
            // The arguments cross in the order reader then filter, matching the descriptor, and
            // the returned filtered reader is wrapped in XMLStreamReaderJNIImpl.
            XMLStreamReader __ret = new XMLStreamReaderJNIImpl(createFilteredReader_mid7.CallObject (this, new object[]{arg0, arg1}));
            return __ret;
        }

        public override XMLEventReader createFilteredReader(XMLEventReader arg0, EventFilter arg1)
        {
            XMLEventReader __ret = new XMLEventReaderJNIImpl(createFilteredReader_mid8.CallObject (this, new object[]{arg0, arg1}));
            return __ret;
        }

        public override XMLEventReader createXMLEventReader(javax.xml.transform.Source arg0)
        {
            XMLEventReader __ret = new XMLEventReaderJNIImpl(createXMLEventReader_mid9.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public override XMLEventReader createXMLEventReader(java.io.InputStream arg0)
        {
            XMLEventReader __ret = new XMLEventReaderJNIImpl(createXMLEventReader_mid10.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public override XMLEventReader createXMLEventReader(java.io.InputStream arg0, java.lang.String arg1)
        {
            // Order matters here: the stream comes first, then the encoding, matching
            // createXMLEventReader_mid11. Swapping this field with mid12 would send the string
            // into the wrong parameter.
            XMLEventReader __ret = new XMLEventReaderJNIImpl(createXMLEventReader_mid11.CallObject (this, new object[]{arg0, arg1}));
            return __ret;
        }

        public override XMLEventReader createXMLEventReader(java.lang.String arg0, java.io.InputStream arg1)
        {
            // The system ID comes first, then the stream, as in the descriptor of
            // createXMLEventReader_mid12.
            XMLEventReader __ret = new XMLEventReaderJNIImpl(createXMLEventReader_mid12.CallObject (this, new object[]{arg0, arg1}));
            return __ret;
        }

        public override XMLEventReader createXMLEventReader(java.io.Reader arg0)
        {
            XMLEventReader __ret = new XMLEventReaderJNIImpl(createXMLEventReader_mid13.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public override XMLEventReader createXMLEventReader(java.lang.String arg0, java.io.Reader arg1)
        {
            XMLEventReader __ret = new XMLEventReaderJNIImpl(createXMLEventReader_mid14.CallObject (this, new object[]{arg0, arg1}));
            return __ret;
        }

        public override XMLEventReader createXMLEventReader(XMLStreamReader arg0)
        {
            XMLEventReader __ret = new XMLEventReaderJNIImpl(createXMLEventReader_mid15.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public override XMLStreamReader createXMLStreamReader(java.io.Reader arg0)
        {
            XMLStreamReader __ret = new XMLStreamReaderJNIImpl(createXMLStreamReader_mid16.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public override XMLStreamReader createXMLStreamReader(javax.xml.transform.Source arg0)
        {
            XMLStreamReader __ret = new XMLStreamReaderJNIImpl(createXMLStreamReader_mid17.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public override XMLStreamReader createXMLStreamReader(java.io.InputStream arg0)
        {
            XMLStreamReader __ret = new XMLStreamReaderJNIImpl(createXMLStreamReader_mid18.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public override XMLStreamReader createXMLStreamReader(java.io.InputStream arg0, java.lang.String arg1)
        {
            // The same argument order rule as the event-reader overloads applies. Here it is
            // stream then encoding, and in the next method it is system ID then stream.
            XMLStreamReader __ret = new XMLStreamReaderJNIImpl(createXMLStreamReader_mid19.CallObject (this, new object[]{arg0, arg1}));
            return __ret;
        }

        public override XMLStreamReader createXMLStreamReader(java.lang.String arg0, java.io.InputStream arg1)
        {
            XMLStreamReader __ret = new XMLStreamReaderJNIImpl(createXMLStreamReader_mid20.CallObject (this, new object[]{arg0, arg1}));
            return __ret;
        }

        public override XMLStreamReader createXMLStreamReader(java.lang.String arg0, java.io.Reader arg1)
        {
            XMLStreamReader __ret = new XMLStreamReaderJNIImpl(createXMLStreamReader_mid21.CallObject (this, new object[]{arg0, arg1}));
            return __ret;
        }

        public override javax.xml.stream.util.XMLEventAllocator getEventAllocator()
        {
            // Each getter wraps its result in a new JNIImpl object on every call, so two calls
            // give distinct C# wrappers even when the Java side returns the same object.
            javax.xml.stream.util.XMLEventAllocator __ret = new javax.xml.stream.util.XMLEventAllocatorJNIImpl(getEventAllocator_mid22.CallObject (this, new object[]{}));
            return __ret;
        }

        public override XMLReporter getXMLReporter()
        {
            XMLReporter __ret = new XMLReporterJNIImpl(getXMLReporter_mid23.CallObject (this, new object[]{}));
            return __ret;
        }

        public override XMLResolver getXMLResolver()
        {
            XMLResolver __ret = new XMLResolverJNIImpl(getXMLResolver_mid24.CallObject (this, new object[]{}));
            return __ret;
        }

        public override bool isPropertySupported(java.lang.String arg0)
        {
            // Returns the Java boolean directly; no wrapper is needed for a primitive result.
            bool __ret = isPropertySupported_mid25.CallBoolean (this, new object[]{arg0});
            return __ret;
        }

        public override void setEventAllocator(javax.xml.stream.util.XMLEventAllocator arg0)
        {
            // Pairs with getEventAllocator; the allocator argument is passed as given in the
            // array.
            setEventAllocator_mid26.CallVoid (this, new object[]{arg0});
        }

        public override void setXMLResolver(XMLResolver arg0)
        {
            // Like setXMLReporter, this only forwards the call. The resolver is held by the Java
            // factory, and getXMLResolver reads it back from there, wrapped anew.
            setXMLResolver_mid27.CallVoid (this, new object[]{arg0});
        }
    }
}
