namespace java.beans {
    /// <summary>
    /// Proxy for a Java FeatureDescriptor. Every member forwards to the wrapped Java object through
    /// a handle resolved once in the static constructor, so name, flags and attributes live on the
    /// Java side and not in this C# object.
    /// </summary>
    public class FeatureDescriptor : java.lang.Object {
        /// <summary>
        /// Class handle for java/beans/FeatureDescriptor. Every constructor and method handle below
        /// is looked up from it, so the static constructor resolves it first.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Handle for the Java no-argument constructor, descriptor ()V, used by the public
        /// parameterless constructor.
        /// </summary>
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod getName_mid0;
        private static readonly Caffeine.Jni.JMethod getValue_mid1;
        private static readonly Caffeine.Jni.JMethod setName_mid2;
        private static readonly Caffeine.Jni.JMethod setValue_mid3;
        private static readonly Caffeine.Jni.JMethod isHidden_mid4;
        private static readonly Caffeine.Jni.JMethod getDisplayName_mid5;
        private static readonly Caffeine.Jni.JMethod attributeNames_mid6;
        private static readonly Caffeine.Jni.JMethod getShortDescription_mid7;
        private static readonly Caffeine.Jni.JMethod isExpert_mid8;
        private static readonly Caffeine.Jni.JMethod isPreferred_mid9;
        private static readonly Caffeine.Jni.JMethod setDisplayName_mid10;
        private static readonly Caffeine.Jni.JMethod setExpert_mid11;
        private static readonly Caffeine.Jni.JMethod setHidden_mid12;
        private static readonly Caffeine.Jni.JMethod setPreferred_mid13;
        private static readonly Caffeine.Jni.JMethod setShortDescription_mid14;
        private static readonly Caffeine.Jni.JMethod toString_mid15;
        /// <summary>
        /// C# runs this static constructor once, before the first instance is created or any static
        /// member is read, so every handle is set before any wrapper method can use it. The
        /// readonly fields cannot be reassigned afterward.
        /// </summary>
        static FeatureDescriptor() {
            clazz = Caffeine.Jni.JClass.ForName("java/beans/FeatureDescriptor");
            ctor0 = clazz.GetConstructor("()V");
            // Descriptors use JNI type syntax: ()Ljava/lang/String; means no arguments and a
            // String result, Z is boolean and V is void. The descriptor must match the Java
            // signature exactly for the lookup to find the intended method.
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            // getValue takes an attribute name and returns a plain Object, so its wrapper below
            // returns a java.lang.Object proxy rather than a more specific type.
            getValue_mid1 = clazz.GetMethod("getValue", "(Ljava/lang/String;)Ljava/lang/Object;");
            setName_mid2 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
            setValue_mid3 = clazz.GetMethod("setValue", "(Ljava/lang/String;Ljava/lang/Object;)V");
            isHidden_mid4 = clazz.GetMethod("isHidden", "()Z");
            getDisplayName_mid5 = clazz.GetMethod("getDisplayName", "()Ljava/lang/String;");
            attributeNames_mid6 = clazz.GetMethod("attributeNames", "()Ljava/util/Enumeration;");
            getShortDescription_mid7 = clazz.GetMethod("getShortDescription", "()Ljava/lang/String;");
            isExpert_mid8 = clazz.GetMethod("isExpert", "()Z");
            isPreferred_mid9 = clazz.GetMethod("isPreferred", "()Z");
            setDisplayName_mid10 = clazz.GetMethod("setDisplayName", "(Ljava/lang/String;)V");
            // The three flag setters take a Java boolean (Z), and the C# wrappers pass a bool for
            // it.
            setExpert_mid11 = clazz.GetMethod("setExpert", "(Z)V");
            setHidden_mid12 = clazz.GetMethod("setHidden", "(Z)V");
            setPreferred_mid13 = clazz.GetMethod("setPreferred", "(Z)V");
            setShortDescription_mid14 = clazz.GetMethod("setShortDescription", "(Ljava/lang/String;)V");
            toString_mid15 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// Creates a fresh Java FeatureDescriptor by passing the no-argument constructor handle to
        /// the base class.
        /// </summary>
        public FeatureDescriptor() : base(ctor0) {
        }

        /// <summary>
        /// Lets subclass proxies supply their own constructor handle and arguments, so a derived
        /// Java class can be built while reusing these method wrappers.
        /// </summary>
        protected FeatureDescriptor(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>
        /// Wraps an existing Java object reference instead of creating a new one, for a
        /// FeatureDescriptor already obtained from Java.
        /// </summary>
        public FeatureDescriptor(Caffeine.Jni.JObject other) : base(other) {
        }

        /// <summary>
        /// Exposes the class handle resolved in the static constructor.
        /// </summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Wraps the reference returned by the Java getName call in a new java.lang.String proxy,
        /// so each call yields a separate wrapper object.
        /// </summary>
        public virtual java.lang.String getName() {
            java.lang.String result = new java.lang.String(getName_mid0.CallObject(this));
            return result;
        }

        /// <summary>
        /// The key arg0 is passed through unchanged. Whatever the value's Java type, it is wrapped
        /// here only as java.lang.Object.
        /// </summary>
        public virtual java.lang.Object getValue(java.lang.String arg0) {
            java.lang.Object result = new java.lang.Object(getValue_mid1.CallObject(this, arg0));
            return result;
        }

        public virtual void setName(java.lang.String arg0) {
            setName_mid2.CallVoid(this, arg0);
        }

        /// <summary>
        /// Stores arg1 under key arg0 on the Java object. getValue with the same key reads it back,
        /// and attributeNames lists the key.
        /// </summary>
        public virtual void setValue(java.lang.String arg0, java.lang.Object arg1) {
            setValue_mid3.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Boolean results come straight back through CallBoolean, with no wrapper object.
        /// </summary>
        public virtual bool isHidden() {
            bool result = isHidden_mid4.CallBoolean(this);
            return result;
        }

        public virtual java.lang.String getDisplayName() {
            java.lang.String result = new java.lang.String(getDisplayName_mid5.CallObject(this));
            return result;
        }

        /// <summary>
        /// The Java method's declared return type is the Enumeration interface, so the reference is
        /// wrapped in EnumerationJNIImpl, which implements the C# Enumeration interface.
        /// </summary>
        public virtual java.util.Enumeration attributeNames() {
            java.util.EnumerationJNIImpl result = new java.util.EnumerationJNIImpl(attributeNames_mid6.CallObject(this));
            return result;
        }

        public virtual java.lang.String getShortDescription() {
            java.lang.String result = new java.lang.String(getShortDescription_mid7.CallObject(this));
            return result;
        }

        public virtual bool isExpert() {
            bool result = isExpert_mid8.CallBoolean(this);
            return result;
        }

        public virtual bool isPreferred() {
            bool result = isPreferred_mid9.CallBoolean(this);
            return result;
        }

        public virtual void setDisplayName(java.lang.String arg0) {
            setDisplayName_mid10.CallVoid(this, arg0);
        }

        /// <summary>
        /// setExpert, setHidden and setPreferred each forward one bool. The matching is-getters
        /// read the flag back from the Java object.
        /// </summary>
        public virtual void setExpert(bool arg0) {
            setExpert_mid11.CallVoid(this, arg0);
        }

        public virtual void setHidden(bool arg0) {
            setHidden_mid12.CallVoid(this, arg0);
        }

        public virtual void setPreferred(bool arg0) {
            setPreferred_mid13.CallVoid(this, arg0);
        }

        public virtual void setShortDescription(java.lang.String arg0) {
            setShortDescription_mid14.CallVoid(this, arg0);
        }

        /// <summary>
        /// Overrides the base toString so that the text comes from the Java object's own toString,
        /// called through this class's handle.
        /// </summary>
        public override java.lang.String toString() {
            java.lang.String result = new java.lang.String(toString_mid15.CallObject(this));
            return result;
        }
    }
}

namespace org.xml.sax.helpers {
    /// <summary>
    /// Proxy for the Java XMLReaderAdapter, usable through both the Parser and ContentHandler
    /// interfaces. Each method only forwards its arguments to the same-named Java method on the
    /// wrapped object.
    /// </summary>
    public class XMLReaderAdapter : java.lang.Object, Parser, ContentHandler {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        /// <summary>
        /// Handle for the constructor that takes an XMLReader, descriptor
        /// (Lorg/xml/sax/XMLReader;)V.
        /// </summary>
        private static readonly Caffeine.Jni.JConstructor ctor1;
        /// <summary>
        /// parse is overloaded in Java. The two handles share a name and differ only in descriptor:
        /// one takes an InputSource, the other a String.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod parse_mid0;
        private static readonly Caffeine.Jni.JMethod parse_mid1;
        private static readonly Caffeine.Jni.JMethod setLocale_mid2;
        private static readonly Caffeine.Jni.JMethod setDTDHandler_mid3;
        private static readonly Caffeine.Jni.JMethod setEntityResolver_mid4;
        private static readonly Caffeine.Jni.JMethod setErrorHandler_mid5;
        private static readonly Caffeine.Jni.JMethod endElement_mid6;
        private static readonly Caffeine.Jni.JMethod startElement_mid7;
        private static readonly Caffeine.Jni.JMethod characters_mid8;
        private static readonly Caffeine.Jni.JMethod startDocument_mid9;
        private static readonly Caffeine.Jni.JMethod endDocument_mid10;
        private static readonly Caffeine.Jni.JMethod endPrefixMapping_mid11;
        private static readonly Caffeine.Jni.JMethod ignorableWhitespace_mid12;
        private static readonly Caffeine.Jni.JMethod processingInstruction_mid13;
        private static readonly Caffeine.Jni.JMethod setDocumentLocator_mid14;
        private static readonly Caffeine.Jni.JMethod skippedEntity_mid15;
        private static readonly Caffeine.Jni.JMethod startPrefixMapping_mid16;
        private static readonly Caffeine.Jni.JMethod setDocumentHandler_mid17;
        /// <summary>
        /// Resolves the class and every handle once, before first use. Same-named Java overloads
        /// such as the two parse methods are told apart only by their descriptors.
        /// </summary>
        static XMLReaderAdapter() {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/helpers/XMLReaderAdapter");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Lorg/xml/sax/XMLReader;)V");
            parse_mid0 = clazz.GetMethod("parse", "(Lorg/xml/sax/InputSource;)V");
            parse_mid1 = clazz.GetMethod("parse", "(Ljava/lang/String;)V");
            setLocale_mid2 = clazz.GetMethod("setLocale", "(Ljava/util/Locale;)V");
            setDTDHandler_mid3 = clazz.GetMethod("setDTDHandler", "(Lorg/xml/sax/DTDHandler;)V");
            setEntityResolver_mid4 = clazz.GetMethod("setEntityResolver", "(Lorg/xml/sax/EntityResolver;)V");
            setErrorHandler_mid5 = clazz.GetMethod("setErrorHandler", "(Lorg/xml/sax/ErrorHandler;)V");
            // These are the namespace-aware ContentHandler signatures: endElement takes three
            // strings, and startElement adds an Attributes object.
            endElement_mid6 = clazz.GetMethod("endElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            startElement_mid7 = clazz.GetMethod("startElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Lorg/xml/sax/Attributes;)V");
            // [CII is a char array followed by two ints: the buffer, then the start and length of
            // the character run.
            characters_mid8 = clazz.GetMethod("characters", "([CII)V");
            startDocument_mid9 = clazz.GetMethod("startDocument", "()V");
            endDocument_mid10 = clazz.GetMethod("endDocument", "()V");
            endPrefixMapping_mid11 = clazz.GetMethod("endPrefixMapping", "(Ljava/lang/String;)V");
            ignorableWhitespace_mid12 = clazz.GetMethod("ignorableWhitespace", "([CII)V");
            processingInstruction_mid13 = clazz.GetMethod("processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
            setDocumentLocator_mid14 = clazz.GetMethod("setDocumentLocator", "(Lorg/xml/sax/Locator;)V");
            skippedEntity_mid15 = clazz.GetMethod("skippedEntity", "(Ljava/lang/String;)V");
            startPrefixMapping_mid16 = clazz.GetMethod("startPrefixMapping", "(Ljava/lang/String;Ljava/lang/String;)V");
            // setDocumentHandler takes the older DocumentHandler type, which is the Parser-side
            // counterpart of the ContentHandler methods above.
            setDocumentHandler_mid17 = clazz.GetMethod("setDocumentHandler", "(Lorg/xml/sax/DocumentHandler;)V");
        }

        public XMLReaderAdapter() : base(ctor0) {
        }

        /// <summary>
        /// The XMLReader arg0 is packed into an object array because the base constructor takes
        /// constructor arguments as params object[].
        /// </summary>
        public XMLReaderAdapter(XMLReader arg0) : base(ctor1, new object[]{arg0}) {
        }

        protected XMLReaderAdapter(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public XMLReaderAdapter(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// C# overload resolution on the argument type picks the handle. parse(InputSource) goes
        /// through parse_mid0 and parse(String) through parse_mid1, matching the Java overload
        /// chosen by descriptor.
        /// </summary>
        public virtual void parse(InputSource arg0) {
            parse_mid0.CallVoid(this, arg0);
        }

        public virtual void parse(java.lang.String arg0) {
            parse_mid1.CallVoid(this, arg0);
        }

        public virtual void setLocale(java.util.Locale arg0) {
            setLocale_mid2.CallVoid(this, arg0);
        }

        public virtual void setDTDHandler(DTDHandler arg0) {
            setDTDHandler_mid3.CallVoid(this, arg0);
        }

        public virtual void setEntityResolver(EntityResolver arg0) {
            setEntityResolver_mid4.CallVoid(this, arg0);
        }

        public virtual void setErrorHandler(ErrorHandler arg0) {
            setErrorHandler_mid5.CallVoid(this, arg0);
        }

        public virtual void endElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            endElement_mid6.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// The four arguments keep the SAX order: namespace URI, local name, qualified name, then
        /// the attribute set.
        /// </summary>
        public virtual void startElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, Attributes arg3) {
            startElement_mid7.CallVoid(this, arg0, arg1, arg2, arg3);
        }

        /// <summary>
        /// The array and both ints are passed as given. arg1 and arg2 select the slice of arg0 that
        /// the Java side reads.
        /// </summary>
        public virtual void characters(char[] arg0, int arg1, int arg2) {
            characters_mid8.CallVoid(this, arg0, arg1, arg2);
        }

        public virtual void startDocument() {
            startDocument_mid9.CallVoid(this);
        }

        public virtual void endDocument() {
            endDocument_mid10.CallVoid(this);
        }

        public virtual void endPrefixMapping(java.lang.String arg0) {
            endPrefixMapping_mid11.CallVoid(this, arg0);
        }

        /// <summary>
        /// Same argument shape as characters, used for whitespace the parser reports as ignorable.
        /// </summary>
        public virtual void ignorableWhitespace(char[] arg0, int arg1, int arg2) {
            ignorableWhitespace_mid12.CallVoid(this, arg0, arg1, arg2);
        }

        public virtual void processingInstruction(java.lang.String arg0, java.lang.String arg1) {
            processingInstruction_mid13.CallVoid(this, arg0, arg1);
        }

        public virtual void setDocumentLocator(Locator arg0) {
            setDocumentLocator_mid14.CallVoid(this, arg0);
        }

        public virtual void skippedEntity(java.lang.String arg0) {
            skippedEntity_mid15.CallVoid(this, arg0);
        }

        public virtual void startPrefixMapping(java.lang.String arg0, java.lang.String arg1) {
            startPrefixMapping_mid16.CallVoid(this, arg0, arg1);
        }

        public virtual void setDocumentHandler(DocumentHandler arg0) {
            setDocumentHandler_mid17.CallVoid(this, arg0);
        }
    }

    /// <summary>
    /// Proxy for the Java AttributeListImpl. The attribute names, types and values are held by the
    /// Java object, and every call here reads or changes them there.
    /// </summary>
    public class AttributeListImpl : java.lang.Object, AttributeList {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod getLength_mid0;
        private static readonly Caffeine.Jni.JMethod clear_mid1;
        private static readonly Caffeine.Jni.JMethod getName_mid2;
        /// <summary>
        /// getValue and getType each have two Java overloads, one by index (I) and one by attribute
        /// name (Ljava/lang/String;), so each needs two handles. The suffix number keeps them
        /// apart.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getValue_mid3;
        private static readonly Caffeine.Jni.JMethod getValue_mid4;
        private static readonly Caffeine.Jni.JMethod getType_mid5;
        private static readonly Caffeine.Jni.JMethod getType_mid6;
        private static readonly Caffeine.Jni.JMethod removeAttribute_mid7;
        private static readonly Caffeine.Jni.JMethod addAttribute_mid8;
        private static readonly Caffeine.Jni.JMethod setAttributeList_mid9;
        static AttributeListImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/helpers/AttributeListImpl");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Lorg/xml/sax/AttributeList;)V");
            getLength_mid0 = clazz.GetMethod("getLength", "()I");
            clear_mid1 = clazz.GetMethod("clear", "()V");
            getName_mid2 = clazz.GetMethod("getName", "(I)Ljava/lang/String;");
            getValue_mid3 = clazz.GetMethod("getValue", "(I)Ljava/lang/String;");
            getValue_mid4 = clazz.GetMethod("getValue", "(Ljava/lang/String;)Ljava/lang/String;");
            getType_mid5 = clazz.GetMethod("getType", "(I)Ljava/lang/String;");
            getType_mid6 = clazz.GetMethod("getType", "(Ljava/lang/String;)Ljava/lang/String;");
            removeAttribute_mid7 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            // addAttribute takes the name, type and value as three strings, in that order.
            addAttribute_mid8 = clazz.GetMethod("addAttribute", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeList_mid9 = clazz.GetMethod("setAttributeList", "(Lorg/xml/sax/AttributeList;)V");
        }

        public AttributeListImpl() : base(ctor0) {
        }

        /// <summary>
        /// Creates a Java AttributeListImpl filled from an existing AttributeList, passing it
        /// through the ctor1 handle.
        /// </summary>
        public AttributeListImpl(AttributeList arg0) : base(ctor1, new object[]{arg0}) {
        }

        protected AttributeListImpl(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public AttributeListImpl(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Returns the count from the Java side. Valid indexes for the int overloads below run from
        /// 0 to this value minus one.
        /// </summary>
        public virtual int getLength() {
            int result = getLength_mid0.CallInt(this);
            return result;
        }

        public virtual void clear() {
            clear_mid1.CallVoid(this);
        }

        public virtual java.lang.String getName(int arg0) {
            java.lang.String result = new java.lang.String(getName_mid2.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// For example, getValue(0) calls through getValue_mid3 with descriptor (I), while
        /// getValue("id") calls through getValue_mid4 with the String descriptor. Which handle runs
        /// depends only on the C# argument type.
        /// </summary>
        public virtual java.lang.String getValue(int arg0) {
            java.lang.String result = new java.lang.String(getValue_mid3.CallObject(this, arg0));
            return result;
        }

        public virtual java.lang.String getValue(java.lang.String arg0) {
            java.lang.String result = new java.lang.String(getValue_mid4.CallObject(this, arg0));
            return result;
        }

        public virtual java.lang.String getType(int arg0) {
            java.lang.String result = new java.lang.String(getType_mid5.CallObject(this, arg0));
            return result;
        }

        public virtual java.lang.String getType(java.lang.String arg0) {
            java.lang.String result = new java.lang.String(getType_mid6.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// Removal and clear change the Java list in place, so a length or index read earlier may
        /// no longer match afterward.
        /// </summary>
        public virtual void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid7.CallVoid(this, arg0);
        }

        public virtual void addAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            addAttribute_mid8.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// Forwards arg0 to the Java setAttributeList, which replaces the current contents with
        /// those of arg0.
        /// </summary>
        public virtual void setAttributeList(AttributeList arg0) {
            setAttributeList_mid9.CallVoid(this, arg0);
        }
    }
}

namespace org.xml.sax.ext {
    /// <summary>
    /// Sealed wrapper for a Java object that implements EntityResolver2. Its only constructor takes
    /// an existing reference, so it wraps references handed to it and never creates a Java object
    /// itself.
    /// </summary>
    public sealed class EntityResolver2JNIImpl : java.lang.Object, EntityResolver2, EntityResolver {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod resolveEntity_mid0;
        private static readonly Caffeine.Jni.JMethod getExternalSubset_mid1;
        private static readonly Caffeine.Jni.JMethod resolveEntity_mid2;
        static EntityResolver2JNIImpl() {
            // The handles are looked up on the interface class, so one set of handles serves
            // whichever Java implementation is wrapped.
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/ext/EntityResolver2");
            resolveEntity_mid0 = clazz.GetMethod("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
            getExternalSubset_mid1 = clazz.GetMethod("getExternalSubset", "(Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
            // The two-argument resolveEntity is the older EntityResolver form. It shares its name
            // with the four-argument form and is told apart by descriptor.
            resolveEntity_mid2 = clazz.GetMethod("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
        }

        public EntityResolver2JNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Forwards name, public ID, base URI and system ID in that order, and wraps the returned
        /// reference as a new InputSource proxy.
        /// </summary>
        public InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3) {
            InputSource result = new InputSource(resolveEntity_mid0.CallObject(this, arg0, arg1, arg2, arg3));
            return result;
        }

        /// <summary>
        /// Passes the document name and base URI, and wraps whatever InputSource reference Java
        /// returns.
        /// </summary>
        public InputSource getExternalSubset(java.lang.String arg0, java.lang.String arg1) {
            InputSource result = new InputSource(getExternalSubset_mid1.CallObject(this, arg0, arg1));
            return result;
        }

        /// <summary>
        /// Goes through resolveEntity_mid2, so calls with two strings reach the older Java overload
        /// and calls with four reach resolveEntity_mid0.
        /// </summary>
        public InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1) {
            InputSource result = new InputSource(resolveEntity_mid2.CallObject(this, arg0, arg1));
            return result;
        }
    }
}

namespace org.xml.sax {
    /// <summary>
    /// Sealed wrapper for a Java DocumentHandler, the older SAX handler interface. Like
    /// EntityResolver2JNIImpl, it only wraps an existing reference and forwards each callback.
    /// </summary>
    public sealed class DocumentHandlerJNIImpl : java.lang.Object, DocumentHandler {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod endElement_mid0;
        private static readonly Caffeine.Jni.JMethod startElement_mid1;
        private static readonly Caffeine.Jni.JMethod characters_mid2;
        private static readonly Caffeine.Jni.JMethod startDocument_mid3;
        private static readonly Caffeine.Jni.JMethod endDocument_mid4;
        private static readonly Caffeine.Jni.JMethod ignorableWhitespace_mid5;
        private static readonly Caffeine.Jni.JMethod processingInstruction_mid6;
        private static readonly Caffeine.Jni.JMethod setDocumentLocator_mid7;
        static DocumentHandlerJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/DocumentHandler");
            // Unlike ContentHandler, endElement here takes a single name string, and startElement
            // takes a name plus an AttributeList, as the descriptors show.
            endElement_mid0 = clazz.GetMethod("endElement", "(Ljava/lang/String;)V");
            startElement_mid1 = clazz.GetMethod("startElement", "(Ljava/lang/String;Lorg/xml/sax/AttributeList;)V");
            characters_mid2 = clazz.GetMethod("characters", "([CII)V");
            startDocument_mid3 = clazz.GetMethod("startDocument", "()V");
            endDocument_mid4 = clazz.GetMethod("endDocument", "()V");
            ignorableWhitespace_mid5 = clazz.GetMethod("ignorableWhitespace", "([CII)V");
            processingInstruction_mid6 = clazz.GetMethod("processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
            setDocumentLocator_mid7 = clazz.GetMethod("setDocumentLocator", "(Lorg/xml/sax/Locator;)V");
        }

        public DocumentHandlerJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        public void endElement(java.lang.String arg0) {
            endElement_mid0.CallVoid(this, arg0);
        }

        /// <summary>
        /// arg1 is typed as the AttributeList interface, so any implementation, such as
        /// AttributeListImpl above, can be passed.
        /// </summary>
        public void startElement(java.lang.String arg0, AttributeList arg1) {
            startElement_mid1.CallVoid(this, arg0, arg1);
        }

        public void characters(char[] arg0, int arg1, int arg2) {
            characters_mid2.CallVoid(this, arg0, arg1, arg2);
        }

        public void startDocument() {
            startDocument_mid3.CallVoid(this);
        }

        public void endDocument() {
            endDocument_mid4.CallVoid(this);
        }

        public void ignorableWhitespace(char[] arg0, int arg1, int arg2) {
            ignorableWhitespace_mid5.CallVoid(this, arg0, arg1, arg2);
        }

        public void processingInstruction(java.lang.String arg0, java.lang.String arg1) {
            processingInstruction_mid6.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Forwards the Locator so the Java handler can read positions during later callbacks.
        /// </summary>
        public void setDocumentLocator(Locator arg0) {
            setDocumentLocator_mid7.CallVoid(this, arg0);
        }
    }
}
