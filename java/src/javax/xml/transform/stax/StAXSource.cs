/*
 * Proxy for javax/xml/transform/stax/StAXSource, created from either an XMLEventReader or an
 * XMLStreamReader. The two constructors are picked by C# overload resolution on the argument type
 * and map to ctor0 and ctor1; there is no cached no-argument constructor, so a new instance always
 * needs one of the two readers. Getters for each reader kind and a system id getter and setter
 * forward to method handles cached once in the static constructor.
 */
namespace javax.xml.transform.stax {
    using Caffeine.Jni;

    public class StAXSource : java.lang.Object, Source {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getSystemId_mid0;
        private static readonly JMethod setSystemId_mid1;
        private static readonly JMethod getXMLEventReader_mid2;
        private static readonly JMethod getXMLStreamReader_mid3;

        /// <summary>
        /// Gets the JNI type information for <see cref="StAXSource"/>.
        /// </summary>
        public static JClass JClass => clazz;

        /// <summary>
        /// Maps to ctor0, whose descriptor takes an XMLEventReader.
        /// </summary>
        public StAXSource(javax.xml.stream.XMLEventReader arg0) : base(ctor0, arg0 ) { }

        public StAXSource(javax.xml.stream.XMLStreamReader arg0) : base(ctor1, arg0 ) { }

        protected StAXSource(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public StAXSource(JObject other) : base(other) { }

        public virtual java.lang.String getSystemId() {
            var __rtrn = new java.lang.String(getSystemId_mid0.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Passes the string in a one-element argument array to the void Java setter.
        /// </summary>
        public virtual void setSystemId(java.lang.String arg0) {
            var args = new object[1];
            args[0] = arg0;
            setSystemId_mid1.CallVoid(this, args);
        }

        /// <summary>
        /// Wrapped in XMLEventReaderJNIImpl, the concrete proxy used for the XMLEventReader return
        /// type.
        /// </summary>
        public virtual javax.xml.stream.XMLEventReader getXMLEventReader() {
            var __rtrn = new javax.xml.stream.XMLEventReaderJNIImpl(getXMLEventReader_mid2.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Same pattern for the stream reader, using XMLStreamReaderJNIImpl.
        /// </summary>
        public virtual javax.xml.stream.XMLStreamReader getXMLStreamReader() {
            var __rtrn = new javax.xml.stream.XMLStreamReaderJNIImpl(getXMLStreamReader_mid3.CallObject(this, new object[0]));
            return __rtrn;
        }

        static StAXSource() {
            clazz = JClass.ForName(@"javax/xml/transform/stax/StAXSource");
            ctor0 = clazz.GetConstructor(@"(Ljavax/xml/stream/XMLEventReader;)V");
            ctor1 = clazz.GetConstructor(@"(Ljavax/xml/stream/XMLStreamReader;)V");
            getSystemId_mid0 = clazz.GetMethod(@"getSystemId", @"()Ljava/lang/String;");
            setSystemId_mid1 = clazz.GetMethod(@"setSystemId", @"(Ljava/lang/String;)V");
            getXMLEventReader_mid2 = clazz.GetMethod(@"getXMLEventReader", @"()Ljavax/xml/stream/XMLEventReader;");
            getXMLStreamReader_mid3 = clazz.GetMethod(@"getXMLStreamReader", @"()Ljavax/xml/stream/XMLStreamReader;");
        }
    }
}
