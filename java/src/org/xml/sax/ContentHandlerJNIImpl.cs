/*
 * Wraps a Java org.xml.sax.ContentHandler so C# code can drive it with SAX callbacks: document and
 * element start and end, character data, ignorable whitespace, prefix mappings, processing
 * instructions, the locator and skipped entities. Each callback is resolved once into a static
 * handle from the class name, method name and JVM descriptor. Each C# method forwards its
 * arguments unchanged to that handle on the wrapped object. No method returns a value; every
 * descriptor ends in "V".
 */
using System;
using Caffeine.Jni;

namespace org.xml.sax {
  public sealed class ContentHandlerJNIImpl : java.lang.Object, ContentHandler {
    public ContentHandlerJNIImpl(JObject other) : base(other) { }
     
    /// <summary>
    /// This field is declared before the handles that use it, because static initializers run in
    /// textual order.
    /// </summary>
    private static readonly JClass clazz = JClass.ForName("org/xml/sax/ContentHandler");

    public static JClass JClass {
      get { return clazz; }
    }


    private static readonly JMethod endElement_mid0 = clazz.GetMethod("endElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");

    public void endElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
      endElement_mid0.CallVoid(this, arg0, arg1, arg2);
    }


    private static readonly JMethod startElement_mid1 = clazz.GetMethod("startElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Lorg/xml/sax/Attributes;)V");

    /// <summary>
    /// The fourth parameter is the C# Attributes interface, which lines up with
    /// org.xml.sax.Attributes in the descriptor.
    /// </summary>
    public void startElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, Attributes arg3) {
      startElement_mid1.CallVoid(this, arg0, arg1, arg2, arg3);
    }


    /// <summary>
    /// Descriptor "([CII)V" is a char array followed by two ints, passed as given with no range
    /// check on the C# side. In SAX these ints are the start offset and the length within the
    /// array.
    /// </summary>
    private static readonly JMethod characters_mid2 = clazz.GetMethod("characters", "([CII)V");

    public void characters(char[] arg0, int arg1, int arg2) {
      characters_mid2.CallVoid(this, arg0, arg1, arg2);
    }


    private static readonly JMethod startDocument_mid3 = clazz.GetMethod("startDocument", "()V");

    public void startDocument() {
      startDocument_mid3.CallVoid(this);
    }


    private static readonly JMethod endDocument_mid4 = clazz.GetMethod("endDocument", "()V");

    public void endDocument() {
      endDocument_mid4.CallVoid(this);
    }


    private static readonly JMethod endPrefixMapping_mid5 = clazz.GetMethod("endPrefixMapping", "(Ljava/lang/String;)V");

    public void endPrefixMapping(java.lang.String arg0) {
      endPrefixMapping_mid5.CallVoid(this, arg0);
    }


    private static readonly JMethod ignorableWhitespace_mid6 = clazz.GetMethod("ignorableWhitespace", "([CII)V");

    public void ignorableWhitespace(char[] arg0, int arg1, int arg2) {
      ignorableWhitespace_mid6.CallVoid(this, arg0, arg1, arg2);
    }


    private static readonly JMethod processingInstruction_mid7 = clazz.GetMethod("processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");

    public void processingInstruction(java.lang.String arg0, java.lang.String arg1) {
      processingInstruction_mid7.CallVoid(this, arg0, arg1);
    }


    private static readonly JMethod setDocumentLocator_mid8 = clazz.GetMethod("setDocumentLocator", "(Lorg/xml/sax/Locator;)V");

    public void setDocumentLocator(Locator arg0) {
      setDocumentLocator_mid8.CallVoid(this, arg0);
    }


    private static readonly JMethod skippedEntity_mid9 = clazz.GetMethod("skippedEntity", "(Ljava/lang/String;)V");

    public void skippedEntity(java.lang.String arg0) {
      skippedEntity_mid9.CallVoid(this, arg0);
    }


    private static readonly JMethod startPrefixMapping_mid10 = clazz.GetMethod("startPrefixMapping", "(Ljava/lang/String;Ljava/lang/String;)V");

    public void startPrefixMapping(java.lang.String arg0, java.lang.String arg1) {
      startPrefixMapping_mid10.CallVoid(this, arg0, arg1);
    }


  }
}
