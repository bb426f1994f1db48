/*
 * Wraps an existing Java javax.xml.transform.sax.TransformerHandler so C# code can feed it SAX
 * content, lexical and DTD events and configure its output. The static constructor resolves
 * twenty-four method handles against the Java interface, each by name and JNI descriptor. Every
 * method makes one call on its handle with the wrapped object and the arguments unchanged. No
 * order is checked on the C# side, so the caller must send setResult, setSystemId and the event
 * calls in the order the Java handler expects. Only getSystemId and getTransformer return values,
 * wrapped as java.lang.String and TransformerJNIImpl.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.xml.transform.sax
{
    public sealed class TransformerHandlerJNIImpl : java.lang.Object, TransformerHandler, org.xml.sax.ContentHandler, org.xml.sax.ext.LexicalHandler, org.xml.sax.DTDHandler
    {
        private static readonly JClass clazz;
        private static readonly JMethod getSystemId_mid0;
        private static readonly JMethod setSystemId_mid1;
        private static readonly JMethod setResult_mid2;
        private static readonly JMethod getTransformer_mid3;
        private static readonly JMethod endElement_mid4;
        private static readonly JMethod startElement_mid5;
        private static readonly JMethod characters_mid6;
        private static readonly JMethod startDocument_mid7;
        private static readonly JMethod endDocument_mid8;
        private static readonly JMethod endPrefixMapping_mid9;
        private static readonly JMethod ignorableWhitespace_mid10;
        private static readonly JMethod processingInstruction_mid11;
        private static readonly JMethod setDocumentLocator_mid12;
        private static readonly JMethod skippedEntity_mid13;
        private static readonly JMethod startPrefixMapping_mid14;
        private static readonly JMethod comment_mid15;
        private static readonly JMethod endCDATA_mid16;
        private static readonly JMethod endDTD_mid17;
        private static readonly JMethod endEntity_mid18;
        private static readonly JMethod startCDATA_mid19;
        private static readonly JMethod startDTD_mid20;
        private static readonly JMethod startEntity_mid21;
        private static readonly JMethod notationDecl_mid22;
        private static readonly JMethod unparsedEntityDecl_mid23;

        static TransformerHandlerJNIImpl()
        {
            // Handles are looked up on the interface, so calls reach whichever Java class the
            // wrapped object belongs to.
            clazz = JClass.ForName("javax/xml/transform/sax/TransformerHandler");
            getSystemId_mid0 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            setSystemId_mid1 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");
            setResult_mid2 = clazz.GetMethod("setResult", "(Ljavax/xml/transform/Result;)V");
            getTransformer_mid3 = clazz.GetMethod("getTransformer", "()Ljavax/xml/transform/Transformer;");
            // Three String parameters and a V return; endElement, startDTD and notationDecl share
            // this descriptor shape.
            endElement_mid4 = clazz.GetMethod("endElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            // startElement adds a fourth parameter of type org.xml.sax.Attributes after the three
            // Strings.
            startElement_mid5 = clazz.GetMethod("startElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Lorg/xml/sax/Attributes;)V");
            // [CII means a Java char array followed by two Java ints; characters,
            // ignorableWhitespace and comment all take this form.
            characters_mid6 = clazz.GetMethod("characters", "([CII)V");
            startDocument_mid7 = clazz.GetMethod("startDocument", "()V");
            endDocument_mid8 = clazz.GetMethod("endDocument", "()V");
            endPrefixMapping_mid9 = clazz.GetMethod("endPrefixMapping", "(Ljava/lang/String;)V");
            ignorableWhitespace_mid10 = clazz.GetMethod("ignorableWhitespace", "([CII)V");
            processingInstruction_mid11 = clazz.GetMethod("processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
            setDocumentLocator_mid12 = clazz.GetMethod("setDocumentLocator", "(Lorg/xml/sax/Locator;)V");
            skippedEntity_mid13 = clazz.GetMethod("skippedEntity", "(Ljava/lang/String;)V");
            startPrefixMapping_mid14 = clazz.GetMethod("startPrefixMapping", "(Ljava/lang/String;Ljava/lang/String;)V");
            comment_mid15 = clazz.GetMethod("comment", "([CII)V");
            endCDATA_mid16 = clazz.GetMethod("endCDATA", "()V");
            endDTD_mid17 = clazz.GetMethod("endDTD", "()V");
            endEntity_mid18 = clazz.GetMethod("endEntity", "(Ljava/lang/String;)V");
            startCDATA_mid19 = clazz.GetMethod("startCDATA", "()V");
            startDTD_mid20 = clazz.GetMethod("startDTD", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            startEntity_mid21 = clazz.GetMethod("startEntity", "(Ljava/lang/String;)V");
            notationDecl_mid22 = clazz.GetMethod("notationDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            // unparsedEntityDecl is the one handle with four String parameters.
            unparsedEntityDecl_mid23 = clazz.GetMethod("unparsedEntityDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        }

        /// <summary>
        /// Wraps a Java handler obtained elsewhere; there is no constructor that creates a new Java
        /// handler.
        /// </summary>
        public TransformerHandlerJNIImpl(JObject other) : base(other) { }

        public static JClass JClass { get { return clazz; } }

        /// <summary>
        /// Wraps the Java String result in a new java.lang.String on each call.
        /// </summary>
        public java.lang.String getSystemId()
        {
            java.lang.String temp = new java.lang.String(getSystemId_mid0.CallObject(this));
            return temp;
        }

        public void setSystemId(java.lang.String arg0)
        {
            setSystemId_mid1.CallVoid(this, arg0);
        }

        /// <summary>
        /// The Result is passed to Java as given; this wrapper keeps no field holding it.
        /// </summary>
        public void setResult(Result arg0)
        {
            setResult_mid2.CallVoid(this, arg0);
        }

        /// <summary>
        /// Each call builds a new TransformerJNIImpl around the returned reference; no wrapper is
        /// cached, so two calls give two C# objects.
        /// </summary>
        public Transformer getTransformer()
        {
            TransformerJNIImpl temp = new TransformerJNIImpl(getTransformer_mid3.CallObject(this));
            return temp;
        }

        /// <summary>
        /// The three Strings are passed in the same order as in startElement, which matches the
        /// shared descriptor prefix.
        /// </summary>
        public void endElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            endElement_mid4.CallVoid(this, arg0, arg1, arg2);
        }

        public void startElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, org.xml.sax.Attributes arg3)
        {
            startElement_mid5.CallVoid(this, arg0, arg1, arg2, arg3);
        }

        /// <summary>
        /// The char array and both ints are forwarded as the three Java arguments; which range they
        /// describe is left to the Java handler.
        /// </summary>
        public void characters(char[] arg0, int arg1, int arg2)
        {
            characters_mid6.CallVoid(this, arg0, arg1, arg2);
        }

        public void startDocument()
        {
            startDocument_mid7.CallVoid(this);
        }

        public void endDocument()
        {
            endDocument_mid8.CallVoid(this);
        }

        public void endPrefixMapping(java.lang.String arg0)
        {
            endPrefixMapping_mid9.CallVoid(this, arg0);
        }

        public void ignorableWhitespace(char[] arg0, int arg1, int arg2)
        {
            ignorableWhitespace_mid10.CallVoid(this, arg0, arg1, arg2);
        }

        public void processingInstruction(java.lang.String arg0, java.lang.String arg1)
        {
            processingInstruction_mid11.CallVoid(this, arg0, arg1);
        }

        public void setDocumentLocator(org.xml.sax.Locator arg0)
        {
            setDocumentLocator_mid12.CallVoid(this, arg0);
        }

        public void skippedEntity(java.lang.String arg0)
        {
            skippedEntity_mid13.CallVoid(this, arg0);
        }

        /// <summary>
        /// startPrefixMapping takes two Strings, which are forwarded in order; endPrefixMapping
        /// takes one.
        /// </summary>
        public void startPrefixMapping(java.lang.String arg0, java.lang.String arg1)
        {
            startPrefixMapping_mid14.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// comment uses the same char array and two-int form as characters.
        /// </summary>
        public void comment(char[] arg0, int arg1, int arg2)
        {
            comment_mid15.CallVoid(this, arg0, arg1, arg2);
        }

        public void endCDATA()
        {
            endCDATA_mid16.CallVoid(this);
        }

        public void endDTD()
        {
            endDTD_mid17.CallVoid(this);
        }

        public void endEntity(java.lang.String arg0)
        {
            endEntity_mid18.CallVoid(this, arg0);
        }

        public void startCDATA()
        {
            startCDATA_mid19.CallVoid(this);
        }

        /// <summary>
        /// startDTD takes three Strings in the order the Java descriptor lists them; swapping them
        /// would not be caught, since all are java.lang.String.
        /// </summary>
        public void startDTD(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            startDTD_mid20.CallVoid(this, arg0, arg1, arg2);
        }

        public void startEntity(java.lang.String arg0)
        {
            startEntity_mid21.CallVoid(this, arg0);
        }

        public void notationDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            notationDecl_mid22.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// Four String arguments go through in order arg0 to arg3; as with startDTD, a mistaken
        /// order still matches the descriptor and is not caught.
        /// </summary>
        public void unparsedEntityDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3)
        {
            unparsedEntityDecl_mid23.CallVoid(this, arg0, arg1, arg2, arg3);
        }
    }
}
