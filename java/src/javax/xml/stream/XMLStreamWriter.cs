/*
 * Writes XML as a sequence of calls. A start element opens an element, attributes and namespaces
 * for that element follow, and writeEndElement closes the most recently opened one. Overloads
 * differ by arity, and the same names appear in different positions.
 */
using System;
using Caffeine.Jni;
using java.lang;

namespace javax.xml.stream {
  /// <summary>
  /// Java interface javax.xml.stream.XMLStreamWriter; XMLStreamWriterJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XMLStreamWriter {
    java.lang.Object getProperty(java.lang.String arg0);
    void close();
    void flush();
    javax.xml.nameSpace.NamespaceContext getNamespaceContext();
    java.lang.String getPrefix(java.lang.String arg0);
    void setPrefix(java.lang.String arg0, java.lang.String arg1);
    /// <summary>
    /// The arguments are namespace URI, local name and value.
    /// </summary>
    void writeAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    /// <summary>
    /// The arguments are local name and value.
    /// </summary>
    void writeAttribute(java.lang.String arg0, java.lang.String arg1);
    /// <summary>
    /// The arguments are prefix, namespace URI, local name and value.
    /// </summary>
    void writeAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3);
    void setNamespaceContext(javax.xml.nameSpace.NamespaceContext arg0);
    void setDefaultNamespace(java.lang.String arg0);
    void writeCData(java.lang.String arg0);
    /// <summary>
    /// Writes arg2 characters of the array starting at offset arg1. Offset 3 with length 4 writes
    /// elements 3 through 6.
    /// </summary>
    void writeCharacters(char[] arg0, int arg1, int arg2);
    void writeCharacters(java.lang.String arg0);
    void writeComment(java.lang.String arg0);
    void writeDTD(java.lang.String arg0);
    void writeDefaultNamespace(java.lang.String arg0);
    void writeEmptyElement(java.lang.String arg0);
    void writeEmptyElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    void writeEmptyElement(java.lang.String arg0, java.lang.String arg1);
    /// <summary>
    /// Closes any elements still open.
    /// </summary>
    void writeEndDocument();
    void writeEndElement();
    void writeEntityRef(java.lang.String arg0);
    void writeNamespace(java.lang.String arg0, java.lang.String arg1);
    void writeProcessingInstruction(java.lang.String arg0);
    void writeProcessingInstruction(java.lang.String arg0, java.lang.String arg1);
    /// <summary>
    /// The arguments are encoding, then version.
    /// </summary>
    void writeStartDocument(java.lang.String arg0, java.lang.String arg1);
    void writeStartDocument();
    void writeStartDocument(java.lang.String arg0);
    /// <summary>
    /// The arguments are namespace URI, then local name.
    /// </summary>
    void writeStartElement(java.lang.String arg0, java.lang.String arg1);
    void writeStartElement(java.lang.String arg0);
    /// <summary>
    /// The arguments are prefix, local name and namespace URI, an order unlike the four-argument
    /// writeAttribute.
    /// </summary>
    void writeStartElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
  }
}
