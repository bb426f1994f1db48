/*
 * Proxy for javax/xml/transform/stax/StAXResult, created from either an XMLEventWriter or an
 * XMLStreamWriter. The two constructors are picked by C# overload resolution on the argument type
 * and map to ctor0 and ctor1; there is no cached no-argument constructor, so a new instance always
 * needs one of the two writers. Getters for each writer kind and a system id getter and setter
 * forward to method handles cached once in the static constructor.
 */
namespace javax.xml.transform.stax {
    using Caffeine.Jni;

    public class StAXResult : java.lang.Object, Result {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getSystemId_mid0;
        private static readonly JMethod setSystemId_mid1;
        private static readonly JMethod getXMLEventWriter_mid2;
        private static readonly JMethod getXMLStreamWriter_mid3;

        /// <summary>
        /// Gets the JNI type information for <see cref="StAXResult"/>.
        /// </summary>
        public static JClass JClass => clazz;

        /// <summary>
        /// Maps to ctor0, whose descriptor takes an XMLEventWriter.
        /// </summary>
        public StAXResult(javax.xml.stream.XMLEventWriter arg0) : base(ctor0, arg0 ) { }

        public StAXResult(javax.xml.stream.XMLStreamWriter arg0) : base(ctor1, arg0 ) { }

        protected StAXResult(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public StAXResult(JObject other) : base(other) { }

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
        /// Wrapped in XMLEventWriterJNIImpl, the concrete proxy used for the XMLEventWriter return
        /// type.
        /// </summary>
        public virtual javax.xml.stream.XMLEventWriter getXMLEventWriter() {
            var __rtrn = new javax.xml.stream.XMLEventWriterJNIImpl(getXMLEventWriter_mid2.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Same pattern for the stream writer, using XMLStreamWriterJNIImpl.
        /// </summary>
        public virtual javax.xml.stream.XMLStreamWriter getXMLStreamWriter() {
            var __rtrn = new javax.xml.stream.XMLStreamWriterJNIImpl(getXMLStreamWriter_mid3.CallObject(this, new object[0]));
            return __rtrn;
        }

        static StAXResult() {
            clazz = JClass.ForName(@"javax/xml/transform/stax/StAXResult");
            ctor0 = clazz.GetConstructor(@"(Ljavax/xml/stream/XMLEventWriter;)V");
            ctor1 = clazz.GetConstructor(@"(Ljavax/xml/stream/XMLStreamWriter;)V");
            getSystemId_mid0 = clazz.GetMethod(@"getSystemId", @"()Ljava/lang/String;");
            setSystemId_mid1 = clazz.GetMethod(@"setSystemId", @"(Ljava/lang/String;)V");
            getXMLEventWriter_mid2 = clazz.GetMethod(@"getXMLEventWriter", @"()Ljavax/xml/stream/XMLEventWriter;");
            getXMLStreamWriter_mid3 = clazz.GetMethod(@"getXMLStreamWriter", @"()Ljavax/xml/stream/XMLStreamWriter;");
        }
    }
}
