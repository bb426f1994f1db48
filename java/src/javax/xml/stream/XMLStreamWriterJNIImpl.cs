/*
 * A C# proxy for a Java StAX stream writer reached through JNI. The static constructor resolves
 * the interface once and looks up one method ID per Java overload, told apart by its descriptor.
 * Every instance method forwards its arguments to the wrapped Java object and wraps any object
 * result in a C# proxy. The shared method IDs are read-only after type initialisation, and
 * per-object state lives only on the Java side. StAX call order still applies, and the Java writer
 * enforces it, not this class: start the document, open an element, then add attributes or
 * namespaces before content, then close elements and end the document.
 */
using System;
using Caffeine.Jni;

using java.lang;

namespace javax.xml.stream
{
    public sealed class XMLStreamWriterJNIImpl : java.lang.Object, XMLStreamWriter
    {
        private static readonly JClass clazz;
        private static readonly JMethod getProperty_mid0;
        private static readonly JMethod close_mid1;
        private static readonly JMethod flush_mid2;
        private static readonly JMethod getNamespaceContext_mid3;
        private static readonly JMethod getPrefix_mid4;
        private static readonly JMethod setPrefix_mid5;
        private static readonly JMethod writeAttribute_mid6;
        private static readonly JMethod writeAttribute_mid7;
        private static readonly JMethod writeAttribute_mid8;
        private static readonly JMethod setNamespaceContext_mid9;
        private static readonly JMethod setDefaultNamespace_mid10;
        private static readonly JMethod writeCData_mid11;
        private static readonly JMethod writeCharacters_mid12;
        private static readonly JMethod writeCharacters_mid13;
        private static readonly JMethod writeComment_mid14;
        private static readonly JMethod writeDTD_mid15;
        private static readonly JMethod writeDefaultNamespace_mid16;
        private static readonly JMethod writeEmptyElement_mid17;
        private static readonly JMethod writeEmptyElement_mid18;
        private static readonly JMethod writeEmptyElement_mid19;
        private static readonly JMethod writeEndDocument_mid20;
        private static readonly JMethod writeEndElement_mid21;
        private static readonly JMethod writeEntityRef_mid22;
        private static readonly JMethod writeNamespace_mid23;
        private static readonly JMethod writeProcessingInstruction_mid24;
        private static readonly JMethod writeProcessingInstruction_mid25;
        private static readonly JMethod writeStartDocument_mid26;
        private static readonly JMethod writeStartDocument_mid27;
        private static readonly JMethod writeStartDocument_mid28;
        private static readonly JMethod writeStartElement_mid29;
        private static readonly JMethod writeStartElement_mid30;
        private static readonly JMethod writeStartElement_mid31;
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Method IDs come from the interface type, so one set serves every Java class that
        /// implements it. Overloads share a name and differ only in their descriptor, and the
        /// numeric suffix on each field binds a C# overload to one exact signature.
        /// </summary>
        static XMLStreamWriterJNIImpl()
        {
            clazz = JClass.ForName("javax/xml/stream/XMLStreamWriter");
            getProperty_mid0 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
            close_mid1 = clazz.GetMethod("close", "()V");
            flush_mid2 = clazz.GetMethod("flush", "()V");
            getNamespaceContext_mid3 = clazz.GetMethod("getNamespaceContext", "()Ljavax/xml/namespace/NamespaceContext;");
            getPrefix_mid4 = clazz.GetMethod("getPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            setPrefix_mid5 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;Ljava/lang/String;)V");
            writeAttribute_mid6 = clazz.GetMethod("writeAttribute", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            writeAttribute_mid7 = clazz.GetMethod("writeAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            writeAttribute_mid8 = clazz.GetMethod("writeAttribute", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setNamespaceContext_mid9 = clazz.GetMethod("setNamespaceContext", "(Ljavax/xml/namespace/NamespaceContext;)V");
            setDefaultNamespace_mid10 = clazz.GetMethod("setDefaultNamespace", "(Ljava/lang/String;)V");
            writeCData_mid11 = clazz.GetMethod("writeCData", "(Ljava/lang/String;)V");
            // "[CII" is a char array followed by two ints, which StAX defines as the start offset
            // and the length within that array.
            writeCharacters_mid12 = clazz.GetMethod("writeCharacters", "([CII)V");
            writeCharacters_mid13 = clazz.GetMethod("writeCharacters", "(Ljava/lang/String;)V");
            writeComment_mid14 = clazz.GetMethod("writeComment", "(Ljava/lang/String;)V");
            writeDTD_mid15 = clazz.GetMethod("writeDTD", "(Ljava/lang/String;)V");
            writeDefaultNamespace_mid16 = clazz.GetMethod("writeDefaultNamespace", "(Ljava/lang/String;)V");
            writeEmptyElement_mid17 = clazz.GetMethod("writeEmptyElement", "(Ljava/lang/String;)V");
            writeEmptyElement_mid18 = clazz.GetMethod("writeEmptyElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            writeEmptyElement_mid19 = clazz.GetMethod("writeEmptyElement", "(Ljava/lang/String;Ljava/lang/String;)V");
            writeEndDocument_mid20 = clazz.GetMethod("writeEndDocument", "()V");
            writeEndElement_mid21 = clazz.GetMethod("writeEndElement", "()V");
            writeEntityRef_mid22 = clazz.GetMethod("writeEntityRef", "(Ljava/lang/String;)V");
            writeNamespace_mid23 = clazz.GetMethod("writeNamespace", "(Ljava/lang/String;Ljava/lang/String;)V");
            writeProcessingInstruction_mid24 = clazz.GetMethod("writeProcessingInstruction", "(Ljava/lang/String;)V");
            writeProcessingInstruction_mid25 = clazz.GetMethod("writeProcessingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
            writeStartDocument_mid26 = clazz.GetMethod("writeStartDocument", "(Ljava/lang/String;Ljava/lang/String;)V");
            writeStartDocument_mid27 = clazz.GetMethod("writeStartDocument", "()V");
            writeStartDocument_mid28 = clazz.GetMethod("writeStartDocument", "(Ljava/lang/String;)V");
            writeStartElement_mid29 = clazz.GetMethod("writeStartElement", "(Ljava/lang/String;Ljava/lang/String;)V");
            writeStartElement_mid30 = clazz.GetMethod("writeStartElement", "(Ljava/lang/String;)V");
            writeStartElement_mid31 = clazz.GetMethod("writeStartElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        }
        public XMLStreamWriterJNIImpl(JObject other) : base(other){}
        /// <summary>
        /// Whatever type Java returns, the result is wrapped only as a plain java.lang.Object
        /// proxy.
        /// </summary>
        public java.lang.Object getProperty(java.lang.String arg0)
        {
            java.lang.Object _retval = new java.lang.Object(getProperty_mid0.CallObject(this, arg0));
            return _retval;
        }
        /// <summary>
        /// Closing frees the Java writer's resources. The StAX contract does not close the
        /// underlying output stream.
        /// </summary>
        public void close()
        {
            close_mid1.CallVoid(this);
        }
        /// <summary>
        /// Pushes any buffered output on the Java side down to the underlying destination.
        /// </summary>
        public void flush()
        {
            flush_mid2.CallVoid(this);
        }
        /// <summary>
        /// The result is wrapped in NamespaceContextJNIImpl so that callers get the
        /// NamespaceContext interface, not a bare object.
        /// </summary>
        public javax.xml.nameSpace.NamespaceContext getNamespaceContext()
        {
            javax.xml.nameSpace.NamespaceContext _retval = new javax.xml.nameSpace.NamespaceContextJNIImpl(getNamespaceContext_mid3.CallObject(this));
            return _retval;
        }
        public java.lang.String getPrefix(java.lang.String arg0)
        {
            java.lang.String _retval = new java.lang.String(getPrefix_mid4.CallObject(this, arg0));
            return _retval;
        }
        /// <summary>
        /// Binds a prefix to a namespace URI for later writes. It writes nothing to the output by
        /// itself.
        /// </summary>
        public void setPrefix(java.lang.String arg0, java.lang.String arg1)
        {
            setPrefix_mid5.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// In StAX this overload takes the namespace URI, the local name and the value, in that
        /// order.
        /// </summary>
        public void writeAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            writeAttribute_mid6.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>
        /// Writes an attribute with no namespace: the local name, then the value.
        /// </summary>
        public void writeAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            writeAttribute_mid7.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// Takes the prefix, the namespace URI, the local name and the value. Note that the
        /// three-argument form leaves out the prefix, not the value.
        /// </summary>
        public void writeAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3)
        {
            writeAttribute_mid8.CallVoid(this, arg0, arg1, arg2, arg3);
        }
        public void setNamespaceContext(javax.xml.nameSpace.NamespaceContext arg0)
        {
            // Replaces the namespace context used to resolve prefixes.
            setNamespaceContext_mid9.CallVoid(this, arg0);
        }
        public void setDefaultNamespace(java.lang.String arg0)
        {
            setDefaultNamespace_mid10.CallVoid(this, arg0);
        }
        public void writeCData(java.lang.String arg0)
        {
            writeCData_mid11.CallVoid(this, arg0);
        }
        /// <summary>
        /// Writes text from a slice of a char array. For example, the arguments (buf, 2, 3) write
        /// buf[2] to buf[4].
        /// </summary>
        public void writeCharacters(char[] arg0, int arg1, int arg2)
        {
            writeCharacters_mid12.CallVoid(this, arg0, arg1, arg2);
        }
        public void writeCharacters(java.lang.String arg0)
        {
            writeCharacters_mid13.CallVoid(this, arg0);
        }
        public void writeComment(java.lang.String arg0)
        {
            writeComment_mid14.CallVoid(this, arg0);
        }
        public void writeDTD(java.lang.String arg0)
        {
            writeDTD_mid15.CallVoid(this, arg0);
        }
        public void writeDefaultNamespace(java.lang.String arg0)
        {
            writeDefaultNamespace_mid16.CallVoid(this, arg0);
        }
        /// <summary>
        /// Writes a self-closing element, named by its local name only.
        /// </summary>
        public void writeEmptyElement(java.lang.String arg0)
        {
            writeEmptyElement_mid17.CallVoid(this, arg0);
        }
        /// <summary>
        /// Takes the prefix, the local name and the namespace URI, which is the same order as the
        /// three-argument writeStartElement.
        /// </summary>
        public void writeEmptyElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            writeEmptyElement_mid18.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>
        /// Takes the namespace URI, then the local name.
        /// </summary>
        public void writeEmptyElement(java.lang.String arg0, java.lang.String arg1)
        {
            writeEmptyElement_mid19.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// Closes any start tags that are still open and ends the document.
        /// </summary>
        public void writeEndDocument()
        {
            writeEndDocument_mid20.CallVoid(this);
        }
        /// <summary>
        /// Closes the innermost open element, so it must be called once for each writeStartElement.
        /// </summary>
        public void writeEndElement()
        {
            writeEndElement_mid21.CallVoid(this);
        }
        public void writeEntityRef(java.lang.String arg0)
        {
            writeEntityRef_mid22.CallVoid(this, arg0);
        }
        /// <summary>
        /// Takes the prefix, then the namespace URI. Like writeAttribute, it is only valid straight
        /// after a start element.
        /// </summary>
        public void writeNamespace(java.lang.String arg0, java.lang.String arg1)
        {
            writeNamespace_mid23.CallVoid(this, arg0, arg1);
        }
        public void writeProcessingInstruction(java.lang.String arg0)
        {
            writeProcessingInstruction_mid24.CallVoid(this, arg0);
        }
        /// <summary>
        /// Takes the target, then the data.
        /// </summary>
        public void writeProcessingInstruction(java.lang.String arg0, java.lang.String arg1)
        {
            writeProcessingInstruction_mid25.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// Takes the encoding, then the version. Calling it with the arguments the other way round
        /// passes the wrong values.
        /// </summary>
        public void writeStartDocument(java.lang.String arg0, java.lang.String arg1)
        {
            writeStartDocument_mid26.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// Writes an XML declaration with the writer's default settings.
        /// </summary>
        public void writeStartDocument()
        {
            writeStartDocument_mid27.CallVoid(this);
        }
        /// <summary>
        /// The single argument is the XML version.
        /// </summary>
        public void writeStartDocument(java.lang.String arg0)
        {
            writeStartDocument_mid28.CallVoid(this, arg0);
        }
        /// <summary>
        /// Takes the namespace URI, then the local name.
        /// </summary>
        public void writeStartElement(java.lang.String arg0, java.lang.String arg1)
        {
            writeStartElement_mid29.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// Opens an element named by its local name only.
        /// </summary>
        public void writeStartElement(java.lang.String arg0)
        {
            writeStartElement_mid30.CallVoid(this, arg0);
        }
        /// <summary>
        /// Takes the prefix, the local name and the namespace URI.
        /// </summary>
        public void writeStartElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            writeStartElement_mid31.CallVoid(this, arg0, arg1, arg2);
        }
    }
}
