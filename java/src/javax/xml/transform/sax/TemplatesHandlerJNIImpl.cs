namespace javax.xml.transform.sax {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.xml.transform.sax.TemplatesHandler"/>.
    /// </summary>
    public sealed class TemplatesHandlerJNIImpl : global::java.lang.Object, TemplatesHandler {

        /// <summary>
        /// These handles match the fourteen interface methods one for one; each is resolved once
        /// here and reused on every call.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getSystemId_mid0;
        private static readonly Caffeine.Jni.JMethod setSystemId_mid1;
        private static readonly Caffeine.Jni.JMethod getTemplates_mid2;
        private static readonly Caffeine.Jni.JMethod endElement_mid3;
        private static readonly Caffeine.Jni.JMethod startElement_mid4;
        private static readonly Caffeine.Jni.JMethod characters_mid5;
        private static readonly Caffeine.Jni.JMethod startDocument_mid6;
        private static readonly Caffeine.Jni.JMethod endDocument_mid7;
        private static readonly Caffeine.Jni.JMethod endPrefixMapping_mid8;
        private static readonly Caffeine.Jni.JMethod ignorableWhitespace_mid9;
        private static readonly Caffeine.Jni.JMethod processingInstruction_mid10;
        private static readonly Caffeine.Jni.JMethod setDocumentLocator_mid11;
        private static readonly Caffeine.Jni.JMethod skippedEntity_mid12;
        private static readonly Caffeine.Jni.JMethod startPrefixMapping_mid13;

        static TemplatesHandlerJNIImpl()
        {
            // The descriptors below cover the methods inherited from the SAX ContentHandler, as
            // well as those of TemplatesHandler itself.
            clazz = Caffeine.Jni.JClass.ForName("javax/xml/transform/sax/TemplatesHandler");
            getSystemId_mid0 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            setSystemId_mid1 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");
            getTemplates_mid2 = clazz.GetMethod("getTemplates", "()Ljavax/xml/transform/Templates;");
            endElement_mid3 = clazz.GetMethod("endElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            // The attributes type is given by its full package in the descriptor because it comes
            // from org.xml.sax, not from the transform packages.
            startElement_mid4 = clazz.GetMethod("startElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Lorg/xml/sax/Attributes;)V");
            // "[C" means a Java char array, and "II" means the start offset and the length, in
            // that order.
            characters_mid5 = clazz.GetMethod("characters", "([CII)V");
            startDocument_mid6 = clazz.GetMethod("startDocument", "()V");
            endDocument_mid7 = clazz.GetMethod("endDocument", "()V");
            endPrefixMapping_mid8 = clazz.GetMethod("endPrefixMapping", "(Ljava/lang/String;)V");
            ignorableWhitespace_mid9 = clazz.GetMethod("ignorableWhitespace", "([CII)V");
            processingInstruction_mid10 = clazz.GetMethod("processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
            setDocumentLocator_mid11 = clazz.GetMethod("setDocumentLocator", "(Lorg/xml/sax/Locator;)V");
            skippedEntity_mid12 = clazz.GetMethod("skippedEntity", "(Ljava/lang/String;)V");
            startPrefixMapping_mid13 = clazz.GetMethod("startPrefixMapping", "(Ljava/lang/String;Ljava/lang/String;)V");
        }

        /// <summary>
        /// Contructs a <see cref="TemplatesHandlerJNIImpl"/> from an existing object.
        /// </summary>
        public TemplatesHandlerJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // abstract class java.lang.String getSystemId();
        // ()Ljava/lang/String;
        public global::java.lang.String getSystemId()
        {
            global::java.lang.String result = new global::java.lang.String(getSystemId_mid0.CallObject(this)); return result;
        }

        // abstract void setSystemId(class java.lang.String arg0);
        // (Ljava/lang/String;)V
        public void setSystemId(global::java.lang.String arg0)
        {
            setSystemId_mid1.CallVoid(this, arg0);
        }

        // abstract class javax.xml.transform.Templates getTemplates();
        // ()Ljavax/xml/transform/Templates;
        public Templates getTemplates()
        {
            // The Templates object is wrapped with the interface wrapper, so its concrete Java
            // class is never checked here.
            TemplatesJNIImpl result = new TemplatesJNIImpl(getTemplates_mid2.CallObject(this)); return result;
        }

        // abstract void endElement(class java.lang.String arg0, class java.lang.String arg1, class java.lang.String arg2);
        // (Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V
        public void endElement(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2)
        {
            // In SAX order the arguments are namespace URI, local name and qualified name; they
            // are passed through in that same order.
            endElement_mid3.CallVoid(this, arg0, arg1, arg2);
        }

        // abstract void startElement(class java.lang.String arg0, class java.lang.String arg1, class java.lang.String arg2, class org.xml.sax.Attributes arg3);
        // (Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Lorg/xml/sax/Attributes;)V
        public void startElement(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::org.xml.sax.Attributes arg3)
        {
            // As in endElement, the three names come first and the attributes last; changing the
            // order breaks the descriptor match.
            startElement_mid4.CallVoid(this, arg0, arg1, arg2, arg3);
        }

        // abstract void characters(char[] arg0, int arg1, int arg2);
        // ([CII)V
        public void characters(char[] arg0, int arg1, int arg2)
        {
            // The .NET char array is handed to the bridge for conversion; the offset and length
            // are counted in chars, so an offset of 2 with a length of 3 marks elements 2 to 4.
            characters_mid5.CallVoid(this, arg0, arg1, arg2);
        }

        // abstract void startDocument();
        // ()V
        public void startDocument()
        {
            startDocument_mid6.CallVoid(this);
        }

        // abstract void endDocument();
        // ()V
        public void endDocument()
        {
            endDocument_mid7.CallVoid(this);
        }

        // abstract void endPrefixMapping(class java.lang.String arg0);
        // (Ljava/lang/String;)V
        public void endPrefixMapping(global::java.lang.String arg0)
        {
            endPrefixMapping_mid8.CallVoid(this, arg0);
        }

        // abstract void ignorableWhitespace(char[] arg0, int arg1, int arg2);
        // ([CII)V
        public void ignorableWhitespace(char[] arg0, int arg1, int arg2)
        {
            // Uses the same array, start and length convention as characters.
            ignorableWhitespace_mid9.CallVoid(this, arg0, arg1, arg2);
        }

        // abstract void processingInstruction(class java.lang.String arg0, class java.lang.String arg1);
        // (Ljava/lang/String;Ljava/lang/String;)V
        public void processingInstruction(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            processingInstruction_mid10.CallVoid(this, arg0, arg1);
        }

        // abstract void setDocumentLocator(class org.xml.sax.Locator arg0);
        // (Lorg/xml/sax/Locator;)V
        public void setDocumentLocator(global::org.xml.sax.Locator arg0)
        {
            // The locator is stored on the Java side, so it has to be set before startDocument for
            // positions to be reported.
            setDocumentLocator_mid11.CallVoid(this, arg0);
        }

        // abstract void skippedEntity(class java.lang.String arg0);
        // (Ljava/lang/String;)V
        public void skippedEntity(global::java.lang.String arg0)
        {
            skippedEntity_mid12.CallVoid(this, arg0);
        }

        // abstract void startPrefixMapping(class java.lang.String arg0, class java.lang.String arg1);
        // (Ljava/lang/String;Ljava/lang/String;)V
        public void startPrefixMapping(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            startPrefixMapping_mid13.CallVoid(this, arg0, arg1);
        }

    }

}
