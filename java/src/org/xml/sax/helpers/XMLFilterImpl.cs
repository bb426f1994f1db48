/*
 * Gives C# code access to the Java SAX filter helper, a single object that is both an XML reader
 * and the entity resolver, DTD, content and error handler. It can be built alone or over a parent
 * XMLReader. Parent, handler, feature and property setters, parse and all parsing callbacks go to
 * the Java object. The static constructor resolves two constructor handles and thirty-three method
 * handles once; each method forwards through its handle, and getters that return Java objects wrap
 * the returned reference in a new C# object of a concrete wrapper type.
 */
using System;
using Caffeine.Jni;

namespace org.xml.sax.helpers
{
    public class XMLFilterImpl : java.lang.Object, XMLFilter, XMLReader, EntityResolver, DTDHandler, ContentHandler, ErrorHandler
    {
        /// <summary>
        /// Resolved once in the static constructor; every handle below is looked up through it.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod setProperty_mid0;
        private static readonly JMethod getProperty_mid1;
        private static readonly JMethod getParent_mid2;
        private static readonly JMethod setParent_mid3;
        private static readonly JMethod error_mid4;
        /// <summary>
        /// The two parse handles share a name and differ only in descriptor, one taking an
        /// InputSource and the other a java.lang.String.
        /// </summary>
        private static readonly JMethod parse_mid5;
        private static readonly JMethod parse_mid6;
        private static readonly JMethod warning_mid7;
        private static readonly JMethod getContentHandler_mid8;
        private static readonly JMethod setContentHandler_mid9;
        private static readonly JMethod getDTDHandler_mid10;
        private static readonly JMethod getEntityResolver_mid11;
        private static readonly JMethod getErrorHandler_mid12;
        private static readonly JMethod setDTDHandler_mid13;
        private static readonly JMethod setEntityResolver_mid14;
        private static readonly JMethod setErrorHandler_mid15;
        private static readonly JMethod setFeature_mid16;
        private static readonly JMethod endElement_mid17;
        private static readonly JMethod startElement_mid18;
        private static readonly JMethod characters_mid19;
        private static readonly JMethod startDocument_mid20;
        private static readonly JMethod endDocument_mid21;
        private static readonly JMethod endPrefixMapping_mid22;
        private static readonly JMethod fatalError_mid23;
        private static readonly JMethod ignorableWhitespace_mid24;
        private static readonly JMethod notationDecl_mid25;
        private static readonly JMethod processingInstruction_mid26;
        private static readonly JMethod resolveEntity_mid27;
        private static readonly JMethod setDocumentLocator_mid28;
        private static readonly JMethod skippedEntity_mid29;
        private static readonly JMethod startPrefixMapping_mid30;
        private static readonly JMethod unparsedEntityDecl_mid31;
        private static readonly JMethod getFeature_mid32;

        /// <summary>
        /// Receives a constructor handle and its arguments; the public constructors below pass
        /// ctor0 or ctor1 through here.
        /// </summary>
        protected XMLFilterImpl (JConstructor ctr, params object[] args) : base (ctr, args)
        {
        }

        /// <summary>
        /// Passes an existing JObject to the base rather than a constructor handle.
        /// </summary>
        public XMLFilterImpl (JObject other) : base (other)
        {
        }

        /// <generated/>
        public static JClass JClass { get { return clazz; } }
        /// <generated/>
        static XMLFilterImpl ()
        {
            // Assigned first because every GetConstructor and GetMethod call below reads clazz; an
            // exception thrown anywhere in this constructor surfaces as a
            // TypeInitializationException and leaves the type unusable.
            clazz = JClass.ForName ("org/xml/sax/helpers/XMLFilterImpl");
            ctor0 = clazz.GetConstructor ("()V");
            ctor1 = clazz.GetConstructor ("(Lorg/xml/sax/XMLReader;)V");
            setProperty_mid0 = clazz.GetMethod ("setProperty", "(Ljava/lang/String;Ljava/lang/Object;)V");
            getProperty_mid1 = clazz.GetMethod ("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
            getParent_mid2 = clazz.GetMethod ("getParent", "()Lorg/xml/sax/XMLReader;");
            setParent_mid3 = clazz.GetMethod ("setParent", "(Lorg/xml/sax/XMLReader;)V");
            error_mid4 = clazz.GetMethod ("error", "(Lorg/xml/sax/SAXParseException;)V");
            parse_mid5 = clazz.GetMethod ("parse", "(Lorg/xml/sax/InputSource;)V");
            parse_mid6 = clazz.GetMethod ("parse", "(Ljava/lang/String;)V");
            warning_mid7 = clazz.GetMethod ("warning", "(Lorg/xml/sax/SAXParseException;)V");
            getContentHandler_mid8 = clazz.GetMethod ("getContentHandler", "()Lorg/xml/sax/ContentHandler;");
            setContentHandler_mid9 = clazz.GetMethod ("setContentHandler", "(Lorg/xml/sax/ContentHandler;)V");
            getDTDHandler_mid10 = clazz.GetMethod ("getDTDHandler", "()Lorg/xml/sax/DTDHandler;");
            getEntityResolver_mid11 = clazz.GetMethod ("getEntityResolver", "()Lorg/xml/sax/EntityResolver;");
            getErrorHandler_mid12 = clazz.GetMethod ("getErrorHandler", "()Lorg/xml/sax/ErrorHandler;");
            setDTDHandler_mid13 = clazz.GetMethod ("setDTDHandler", "(Lorg/xml/sax/DTDHandler;)V");
            setEntityResolver_mid14 = clazz.GetMethod ("setEntityResolver", "(Lorg/xml/sax/EntityResolver;)V");
            setErrorHandler_mid15 = clazz.GetMethod ("setErrorHandler", "(Lorg/xml/sax/ErrorHandler;)V");
            // setFeature pairs a String name with a Z boolean, matching the C# bool passed below.
            setFeature_mid16 = clazz.GetMethod ("setFeature", "(Ljava/lang/String;Z)V");
            endElement_mid17 = clazz.GetMethod ("endElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            // startElement takes three Strings and then an Attributes object; the C# method must
            // pass its arguments in this same order.
            startElement_mid18 = clazz.GetMethod ("startElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Lorg/xml/sax/Attributes;)V");
            characters_mid19 = clazz.GetMethod ("characters", "([CII)V");
            startDocument_mid20 = clazz.GetMethod ("startDocument", "()V");
            endDocument_mid21 = clazz.GetMethod ("endDocument", "()V");
            endPrefixMapping_mid22 = clazz.GetMethod ("endPrefixMapping", "(Ljava/lang/String;)V");
            fatalError_mid23 = clazz.GetMethod ("fatalError", "(Lorg/xml/sax/SAXParseException;)V");
            ignorableWhitespace_mid24 = clazz.GetMethod ("ignorableWhitespace", "([CII)V");
            notationDecl_mid25 = clazz.GetMethod ("notationDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            processingInstruction_mid26 = clazz.GetMethod ("processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
            // resolveEntity is the only handler callback here with a return value, an InputSource.
            resolveEntity_mid27 = clazz.GetMethod ("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
            setDocumentLocator_mid28 = clazz.GetMethod ("setDocumentLocator", "(Lorg/xml/sax/Locator;)V");
            skippedEntity_mid29 = clazz.GetMethod ("skippedEntity", "(Ljava/lang/String;)V");
            startPrefixMapping_mid30 = clazz.GetMethod ("startPrefixMapping", "(Ljava/lang/String;Ljava/lang/String;)V");
            unparsedEntityDecl_mid31 = clazz.GetMethod ("unparsedEntityDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            getFeature_mid32 = clazz.GetMethod ("getFeature", "(Ljava/lang/String;)Z");
        }
        /// <generated/>
        public XMLFilterImpl () : base (ctor0)
        {
        }
        /// <generated/>
        public XMLFilterImpl (XMLReader arg0) : base (ctor1, arg0)
        {
        }

        /// <generated/>
        public virtual void setProperty (java.lang.String arg0, java.lang.Object arg1)
        {
            setProperty_mid0.CallVoid (this, arg0, arg1);
        }
        /// <generated/>
        public virtual java.lang.Object getProperty (java.lang.String arg0)
        {
            // Wraps the returned reference in a new java.lang.Object, so the wrapper's C# type is
            // always java.lang.Object whatever the Java value's class, and each call yields a
            // distinct wrapper.
            var __jresult = new java.lang.Object (getProperty_mid1.CallObject (this, arg0));
            return __jresult;
        }
        /// <generated/>
        public virtual XMLReader getParent ()
        {
            // XMLReader is an interface here, so the result is wrapped in the concrete
            // XMLReaderJNIImpl, and every call makes a new wrapper.
            var __jresult = new XMLReaderJNIImpl (getParent_mid2.CallObject (this));
            return __jresult;
        }
        /// <generated/>
        public virtual void setParent (XMLReader arg0)
        {
            // Forwards the new parent reader; a later getParent returns a fresh wrapper around
            // whatever the Java side then holds.
            setParent_mid3.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void error (SAXParseException arg0)
        {
            error_mid4.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void parse (InputSource arg0)
        {
            // Overload resolution on the argument's C# type picks this InputSource form or the
            // String form below, each bound to its own handle.
            parse_mid5.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void parse (java.lang.String arg0)
        {
            // The parameter type is java.lang.String, not System.String.
            parse_mid6.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void warning (SAXParseException arg0)
        {
            warning_mid7.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual ContentHandler getContentHandler ()
        {
            // ContentHandler is an interface, so ContentHandlerJNIImpl is the concrete wrapper;
            // the DTD, entity and error getters below follow the same pattern.
            var __jresult = new ContentHandlerJNIImpl (getContentHandler_mid8.CallObject (this));
            return __jresult;
        }
        /// <generated/>
        public virtual void setContentHandler (ContentHandler arg0)
        {
            // Registers the handler on the Java object; getContentHandler later returns a new
            // wrapper, not this C# instance.
            setContentHandler_mid9.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual DTDHandler getDTDHandler ()
        {
            var __jresult = new DTDHandlerJNIImpl (getDTDHandler_mid10.CallObject (this));
            return __jresult;
        }
        /// <generated/>
        public virtual EntityResolver getEntityResolver ()
        {
            var __jresult = new EntityResolverJNIImpl (getEntityResolver_mid11.CallObject (this));
            return __jresult;
        }
        /// <generated/>
        public virtual ErrorHandler getErrorHandler ()
        {
            var __jresult = new ErrorHandlerJNIImpl (getErrorHandler_mid12.CallObject (this));
            return __jresult;
        }
        /// <generated/>
        public virtual void setDTDHandler (DTDHandler arg0)
        {
            setDTDHandler_mid13.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void setEntityResolver (EntityResolver arg0)
        {
            setEntityResolver_mid14.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void setErrorHandler (ErrorHandler arg0)
        {
            setErrorHandler_mid15.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void setFeature (java.lang.String arg0, bool arg1)
        {
            setFeature_mid16.CallVoid (this, arg0, arg1);
        }
        /// <generated/>
        public virtual void endElement (java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            endElement_mid17.CallVoid (this, arg0, arg1, arg2);
        }
        /// <generated/>
        public virtual void startElement (java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, Attributes arg3)
        {
            // Forwards all four arguments in the order the startElement descriptor expects;
            // reordering them here would bind the wrong values.
            startElement_mid18.CallVoid (this, arg0, arg1, arg2, arg3);
        }
        /// <generated/>
        public virtual void characters (char[] arg0, int arg1, int arg2)
        {
            // Passes the char array with the two ints of the ([CII)V descriptor;
            // ignorableWhitespace below has the same shape.
            characters_mid19.CallVoid (this, arg0, arg1, arg2);
        }
        /// <generated/>
        public virtual void startDocument ()
        {
            startDocument_mid20.CallVoid (this);
        }
        /// <generated/>
        public virtual void endDocument ()
        {
            endDocument_mid21.CallVoid (this);
        }
        /// <generated/>
        public virtual void endPrefixMapping (java.lang.String arg0)
        {
            endPrefixMapping_mid22.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void fatalError (SAXParseException arg0)
        {
            // Forwarded like error and warning: all three take a SAXParseException and return
            // nothing.
            fatalError_mid23.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void ignorableWhitespace (char[] arg0, int arg1, int arg2)
        {
            ignorableWhitespace_mid24.CallVoid (this, arg0, arg1, arg2);
        }
        /// <generated/>
        public virtual void notationDecl (java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            notationDecl_mid25.CallVoid (this, arg0, arg1, arg2);
        }
        /// <generated/>
        public virtual void processingInstruction (java.lang.String arg0, java.lang.String arg1)
        {
            processingInstruction_mid26.CallVoid (this, arg0, arg1);
        }
        /// <generated/>
        public virtual InputSource resolveEntity (java.lang.String arg0, java.lang.String arg1)
        {
            // InputSource is a class, so the result is wrapped directly in a new InputSource
            // rather than in a JNIImpl type.
            var __jresult = new InputSource (resolveEntity_mid27.CallObject (this, arg0, arg1));
            return __jresult;
        }
        /// <generated/>
        public virtual void setDocumentLocator (Locator arg0)
        {
            setDocumentLocator_mid28.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void skippedEntity (java.lang.String arg0)
        {
            skippedEntity_mid29.CallVoid (this, arg0);
        }
        /// <generated/>
        public virtual void startPrefixMapping (java.lang.String arg0, java.lang.String arg1)
        {
            startPrefixMapping_mid30.CallVoid (this, arg0, arg1);
        }
        /// <generated/>
        public virtual void unparsedEntityDecl (java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3)
        {
            // The widest forwarder here: four Strings in descriptor order.
            unparsedEntityDecl_mid31.CallVoid (this, arg0, arg1, arg2, arg3);
        }
        /// <generated/>
        public virtual bool getFeature (java.lang.String arg0)
        {
            // Returns the Java boolean as a C# bool unchanged; this is the read side of
            // setFeature.
            var __jresult = getFeature_mid32.CallBoolean (this, arg0);
            return __jresult;
        }
    }
}
