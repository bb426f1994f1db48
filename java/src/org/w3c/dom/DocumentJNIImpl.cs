/*
 * Exposes a Java org.w3c.dom.Document to C# through JNI by wrapping a Java object reference and
 * forwarding each interface call across the bridge. A static constructor resolves the Java class
 * handle and one method handle per call, once. Every instance method then reuses those cached
 * handles, with the wrapper itself as the receiver. Object results come back as raw references and
 * are wrapped in the matching JNIImpl class or the bridge's java.lang.String, while boolean, short
 * and void results go through CallBoolean, CallShort and CallVoid. The static constructor has to
 * finish before any call, and the C# runtime ensures this before the first instance is created or
 * a static member is read.
 */
namespace org.w3c.dom
{
    using global::System;
    using global::Caffeine.Jni;
    using global::java.lang;


    /// <summary>
    /// Implements Document purely by delegation: apart from the shared static handles it holds no
    /// state of its own beyond what the base java.lang.Object keeps for the wrapped reference. Two
    /// wrappers around the same Java object therefore act on the same document.
    /// </summary>
    public sealed class DocumentJNIImpl :
        global::java.lang.Object,
        Document
    {
        /// <summary>
        /// Handle for the Java Document type, shared by every instance. It is the lookup scope for
        /// every method handle below and is also what the static JClass property returns.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Cached method handles, one per forwarded call; the numeric suffix is only a running
        /// index in declaration order. Adding a call means adding a field, a lookup in the static
        /// constructor and a forwarding method, with the name and JNI signature kept in step with
        /// the Java declaration.
        /// </summary>
        private static readonly JMethod adoptNode_mid0;
        private static readonly JMethod createAttribute_mid1;
        private static readonly JMethod createAttributeNS_mid2;
        private static readonly JMethod createCDATASection_mid3;
        private static readonly JMethod createComment_mid4;
        private static readonly JMethod createDocumentFragment_mid5;
        private static readonly JMethod createElement_mid6;
        private static readonly JMethod createElementNS_mid7;
        private static readonly JMethod createEntityReference_mid8;
        private static readonly JMethod createProcessingInstruction_mid9;
        private static readonly JMethod createTextNode_mid10;
        private static readonly JMethod getDoctype_mid11;
        private static readonly JMethod getDocumentElement_mid12;
        private static readonly JMethod getDocumentURI_mid13;
        private static readonly JMethod getDomConfig_mid14;
        private static readonly JMethod getElementById_mid15;
        private static readonly JMethod getImplementation_mid16;
        private static readonly JMethod getInputEncoding_mid17;
        private static readonly JMethod getStrictErrorChecking_mid18;
        private static readonly JMethod getXmlEncoding_mid19;
        private static readonly JMethod getXmlStandalone_mid20;
        private static readonly JMethod getXmlVersion_mid21;
        private static readonly JMethod importNode_mid22;
        private static readonly JMethod normalizeDocument_mid23;
        private static readonly JMethod renameNode_mid24;
        private static readonly JMethod setDocumentURI_mid25;
        private static readonly JMethod setStrictErrorChecking_mid26;
        private static readonly JMethod setXmlStandalone_mid27;
        private static readonly JMethod setXmlVersion_mid28;
        private static readonly JMethod getElementsByTagName_mid29;
        private static readonly JMethod getElementsByTagNameNS_mid30;
        /// <summary>
        /// From here on the handles target methods that Document inherits from Node, yet they are
        /// looked up on the Document class handle just like the ones above.
        /// </summary>
        private static readonly JMethod normalize_mid31;
        private static readonly JMethod isSupported_mid32;
        private static readonly JMethod getAttributes_mid33;
        private static readonly JMethod removeChild_mid34;
        private static readonly JMethod getLocalName_mid35;
        private static readonly JMethod appendChild_mid36;
        private static readonly JMethod setNodeValue_mid37;
        private static readonly JMethod cloneNode_mid38;
        private static readonly JMethod compareDocumentPosition_mid39;
        private static readonly JMethod getBaseURI_mid40;
        private static readonly JMethod getChildNodes_mid41;
        private static readonly JMethod getFeature_mid42;
        private static readonly JMethod getFirstChild_mid43;
        private static readonly JMethod getLastChild_mid44;
        private static readonly JMethod getNamespaceURI_mid45;
        private static readonly JMethod getNextSibling_mid46;
        private static readonly JMethod getNodeName_mid47;
        private static readonly JMethod getNodeType_mid48;
        private static readonly JMethod getNodeValue_mid49;
        private static readonly JMethod getOwnerDocument_mid50;
        private static readonly JMethod getParentNode_mid51;
        private static readonly JMethod getPrefix_mid52;
        private static readonly JMethod getPreviousSibling_mid53;
        private static readonly JMethod getTextContent_mid54;
        private static readonly JMethod getUserData_mid55;
        private static readonly JMethod hasAttributes_mid56;
        private static readonly JMethod hasChildNodes_mid57;
        private static readonly JMethod insertBefore_mid58;
        private static readonly JMethod isDefaultNamespace_mid59;
        private static readonly JMethod isEqualNode_mid60;
        private static readonly JMethod isSameNode_mid61;
        private static readonly JMethod lookupNamespaceURI_mid62;
        private static readonly JMethod lookupPrefix_mid63;
        private static readonly JMethod replaceChild_mid64;
        private static readonly JMethod setPrefix_mid65;
        private static readonly JMethod setTextContent_mid66;
        private static readonly JMethod setUserData_mid67;

        /// <summary>
        /// Runs once, before the type is first used, so that each later call reuses a resolved
        /// handle instead of searching by name and signature. Every lookup uses the JNI descriptor
        /// grammar: argument types in parentheses, then the return type.
        /// </summary>
        static DocumentJNIImpl()
        {
            // Class names here use the slash-separated internal form that JNI expects, not the
            // dotted form of Java source.
            clazz = JClass.ForName(@"org/w3c/dom/Document");
            // Worked descriptor: (Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node; reads as one argument of
            // class org.w3c.dom.Node, returning a Node. Each class name is wrapped in an L...;
            // pair.
            adoptNode_mid0 = clazz.GetMethod(@"adoptNode", @"(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            createAttribute_mid1 = clazz.GetMethod(@"createAttribute", @"(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            // Two L...; string arguments, so createAttributeNS must pass exactly two values, in
            // the same order, when it calls this handle.
            createAttributeNS_mid2 = clazz.GetMethod(@"createAttributeNS", @"(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            createCDATASection_mid3 = clazz.GetMethod(@"createCDATASection", @"(Ljava/lang/String;)Lorg/w3c/dom/CDATASection;");
            createComment_mid4 = clazz.GetMethod(@"createComment", @"(Ljava/lang/String;)Lorg/w3c/dom/Comment;");
            createDocumentFragment_mid5 = clazz.GetMethod(@"createDocumentFragment", @"()Lorg/w3c/dom/DocumentFragment;");
            createElement_mid6 = clazz.GetMethod(@"createElement", @"(Ljava/lang/String;)Lorg/w3c/dom/Element;");
            createElementNS_mid7 = clazz.GetMethod(@"createElementNS", @"(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Element;");
            createEntityReference_mid8 = clazz.GetMethod(@"createEntityReference", @"(Ljava/lang/String;)Lorg/w3c/dom/EntityReference;");
            createProcessingInstruction_mid9 = clazz.GetMethod(@"createProcessingInstruction", @"(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/ProcessingInstruction;");
            createTextNode_mid10 = clazz.GetMethod(@"createTextNode", @"(Ljava/lang/String;)Lorg/w3c/dom/Text;");
            getDoctype_mid11 = clazz.GetMethod(@"getDoctype", @"()Lorg/w3c/dom/DocumentType;");
            getDocumentElement_mid12 = clazz.GetMethod(@"getDocumentElement", @"()Lorg/w3c/dom/Element;");
            getDocumentURI_mid13 = clazz.GetMethod(@"getDocumentURI", @"()Ljava/lang/String;");
            getDomConfig_mid14 = clazz.GetMethod(@"getDomConfig", @"()Lorg/w3c/dom/DOMConfiguration;");
            getElementById_mid15 = clazz.GetMethod(@"getElementById", @"(Ljava/lang/String;)Lorg/w3c/dom/Element;");
            getImplementation_mid16 = clazz.GetMethod(@"getImplementation", @"()Lorg/w3c/dom/DOMImplementation;");
            getInputEncoding_mid17 = clazz.GetMethod(@"getInputEncoding", @"()Ljava/lang/String;");
            // ()Z means no arguments and a Java boolean result, which is why the matching wrapper
            // uses CallBoolean rather than CallObject.
            getStrictErrorChecking_mid18 = clazz.GetMethod(@"getStrictErrorChecking", @"()Z");
            getXmlEncoding_mid19 = clazz.GetMethod(@"getXmlEncoding", @"()Ljava/lang/String;");
            getXmlStandalone_mid20 = clazz.GetMethod(@"getXmlStandalone", @"()Z");
            getXmlVersion_mid21 = clazz.GetMethod(@"getXmlVersion", @"()Ljava/lang/String;");
            // Here Z sits inside the parentheses: the second argument of importNode is a Java
            // boolean, supplied straight from a C# bool.
            importNode_mid22 = clazz.GetMethod(@"importNode", @"(Lorg/w3c/dom/Node;Z)Lorg/w3c/dom/Node;");
            // ()V marks a void method with no arguments; the matching wrapper invokes it with
            // CallVoid.
            normalizeDocument_mid23 = clazz.GetMethod(@"normalizeDocument", @"()V");
            // Three arguments, one Node and two Strings, returning a Node; renameNode passes them
            // in this order.
            renameNode_mid24 = clazz.GetMethod(@"renameNode", @"(Lorg/w3c/dom/Node;Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Node;");
            setDocumentURI_mid25 = clazz.GetMethod(@"setDocumentURI", @"(Ljava/lang/String;)V");
            setStrictErrorChecking_mid26 = clazz.GetMethod(@"setStrictErrorChecking", @"(Z)V");
            setXmlStandalone_mid27 = clazz.GetMethod(@"setXmlStandalone", @"(Z)V");
            setXmlVersion_mid28 = clazz.GetMethod(@"setXmlVersion", @"(Ljava/lang/String;)V");
            getElementsByTagName_mid29 = clazz.GetMethod(@"getElementsByTagName", @"(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid30 = clazz.GetMethod(@"getElementsByTagNameNS", @"(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            normalize_mid31 = clazz.GetMethod(@"normalize", @"()V");
            isSupported_mid32 = clazz.GetMethod(@"isSupported", @"(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid33 = clazz.GetMethod(@"getAttributes", @"()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid34 = clazz.GetMethod(@"removeChild", @"(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid35 = clazz.GetMethod(@"getLocalName", @"()Ljava/lang/String;");
            appendChild_mid36 = clazz.GetMethod(@"appendChild", @"(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid37 = clazz.GetMethod(@"setNodeValue", @"(Ljava/lang/String;)V");
            cloneNode_mid38 = clazz.GetMethod(@"cloneNode", @"(Z)Lorg/w3c/dom/Node;");
            // S is a Java short, matching the Int16 that compareDocumentPosition returns through
            // CallShort.
            compareDocumentPosition_mid39 = clazz.GetMethod(@"compareDocumentPosition", @"(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid40 = clazz.GetMethod(@"getBaseURI", @"()Ljava/lang/String;");
            getChildNodes_mid41 = clazz.GetMethod(@"getChildNodes", @"()Lorg/w3c/dom/NodeList;");
            // getFeature declares java.lang.Object as its return type, so the wrapper can only
            // hand back a plain java.lang.Object.
            getFeature_mid42 = clazz.GetMethod(@"getFeature", @"(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid43 = clazz.GetMethod(@"getFirstChild", @"()Lorg/w3c/dom/Node;");
            getLastChild_mid44 = clazz.GetMethod(@"getLastChild", @"()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid45 = clazz.GetMethod(@"getNamespaceURI", @"()Ljava/lang/String;");
            getNextSibling_mid46 = clazz.GetMethod(@"getNextSibling", @"()Lorg/w3c/dom/Node;");
            getNodeName_mid47 = clazz.GetMethod(@"getNodeName", @"()Ljava/lang/String;");
            getNodeType_mid48 = clazz.GetMethod(@"getNodeType", @"()S");
            getNodeValue_mid49 = clazz.GetMethod(@"getNodeValue", @"()Ljava/lang/String;");
            getOwnerDocument_mid50 = clazz.GetMethod(@"getOwnerDocument", @"()Lorg/w3c/dom/Document;");
            getParentNode_mid51 = clazz.GetMethod(@"getParentNode", @"()Lorg/w3c/dom/Node;");
            getPrefix_mid52 = clazz.GetMethod(@"getPrefix", @"()Ljava/lang/String;");
            getPreviousSibling_mid53 = clazz.GetMethod(@"getPreviousSibling", @"()Lorg/w3c/dom/Node;");
            getTextContent_mid54 = clazz.GetMethod(@"getTextContent", @"()Ljava/lang/String;");
            getUserData_mid55 = clazz.GetMethod(@"getUserData", @"(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid56 = clazz.GetMethod(@"hasAttributes", @"()Z");
            hasChildNodes_mid57 = clazz.GetMethod(@"hasChildNodes", @"()Z");
            insertBefore_mid58 = clazz.GetMethod(@"insertBefore", @"(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid59 = clazz.GetMethod(@"isDefaultNamespace", @"(Ljava/lang/String;)Z");
            isEqualNode_mid60 = clazz.GetMethod(@"isEqualNode", @"(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid61 = clazz.GetMethod(@"isSameNode", @"(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid62 = clazz.GetMethod(@"lookupNamespaceURI", @"(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid63 = clazz.GetMethod(@"lookupPrefix", @"(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid64 = clazz.GetMethod(@"replaceChild", @"(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid65 = clazz.GetMethod(@"setPrefix", @"(Ljava/lang/String;)V");
            setTextContent_mid66 = clazz.GetMethod(@"setTextContent", @"(Ljava/lang/String;)V");
            // The longest descriptor: a String, an Object and a UserDataHandler in, an Object out.
            // The arity must match the CallObject call in setUserData, which passes the receiver
            // plus three arguments.
            setUserData_mid67 = clazz.GetMethod(@"setUserData", @"(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Wraps an existing Java reference. The base class keeps it, and every forwarding method
        /// passes this wrapper as the JNI receiver. The constructor accepts any JObject without
        /// inspecting it.
        /// </summary>
        public DocumentJNIImpl(JObject other) : base(other) { }
        /// <summary>
        /// Returns the handle resolved in the static constructor; reading it runs that constructor
        /// first if it has not yet run.
        /// </summary>
        public static JClass JClass { get { return clazz; } }

        /// <summary>
        /// Forwards to Java adoptNode and wraps the result as NodeJNIImpl, the general node
        /// wrapper, whatever concrete node type Java returned.
        /// </summary>
        public Node adoptNode(Node arg0)
        {
            // The pattern used throughout: call the cached handle with this as receiver and the
            // arguments in declaration order, then wrap the raw JObject result. The wrapper is
            // built without inspecting the returned reference.
            NodeJNIImpl __return_value__ = new NodeJNIImpl(adoptNode_mid0.CallObject(this, arg0));
            return __return_value__;
        }
        /// <summary>
        /// The result is wrapped as AttrJNIImpl, matching the Attr return type in the descriptor.
        /// </summary>
        public Attr createAttribute(java.lang.String arg0)
        {
            AttrJNIImpl __return_value__ = new AttrJNIImpl(createAttribute_mid1.CallObject(this, arg0));
            return __return_value__;
        }
        /// <summary>
        /// In the W3C DOM the first argument is the namespace URI and the second the qualified
        /// name; both are forwarded unchanged.
        /// </summary>
        public Attr createAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            AttrJNIImpl __return_value__ = new AttrJNIImpl(createAttributeNS_mid2.CallObject(this, arg0, arg1));
            return __return_value__;
        }
        public CDATASection createCDATASection(java.lang.String arg0)
        {
            CDATASectionJNIImpl __return_value__ = new CDATASectionJNIImpl(createCDATASection_mid3.CallObject(this, arg0));
            return __return_value__;
        }
        public Comment createComment(java.lang.String arg0)
        {
            CommentJNIImpl __return_value__ = new CommentJNIImpl(createComment_mid4.CallObject(this, arg0));
            return __return_value__;
        }
        /// <summary>
        /// Takes no arguments, so only the receiver is passed to CallObject.
        /// </summary>
        public DocumentFragment createDocumentFragment()
        {
            DocumentFragmentJNIImpl __return_value__ = new DocumentFragmentJNIImpl(createDocumentFragment_mid5.CallObject(this));
            return __return_value__;
        }
        public Element createElement(java.lang.String arg0)
        {
            ElementJNIImpl __return_value__ = new ElementJNIImpl(createElement_mid6.CallObject(this, arg0));
            return __return_value__;
        }
        /// <summary>
        /// Same argument order as createAttributeNS: namespace URI, then qualified name, per the
        /// DOM.
        /// </summary>
        public Element createElementNS(java.lang.String arg0, java.lang.String arg1)
        {
            ElementJNIImpl __return_value__ = new ElementJNIImpl(createElementNS_mid7.CallObject(this, arg0, arg1));
            return __return_value__;
        }
        public EntityReference createEntityReference(java.lang.String arg0)
        {
            EntityReferenceJNIImpl __return_value__ = new EntityReferenceJNIImpl(createEntityReference_mid8.CallObject(this, arg0));
            return __return_value__;
        }
        /// <summary>
        /// Two strings forwarded in order; in the DOM these are the target and then the data.
        /// </summary>
        public ProcessingInstruction createProcessingInstruction(java.lang.String arg0, java.lang.String arg1)
        {
            ProcessingInstructionJNIImpl __return_value__ = new ProcessingInstructionJNIImpl(createProcessingInstruction_mid9.CallObject(this, arg0, arg1));
            return __return_value__;
        }
        public Text createTextNode(java.lang.String arg0)
        {
            TextJNIImpl __return_value__ = new TextJNIImpl(createTextNode_mid10.CallObject(this, arg0));
            return __return_value__;
        }
        /// <summary>
        /// The returned reference is wrapped as DocumentTypeJNIImpl without inspection, even when
        /// the document has no doctype.
        /// </summary>
        public DocumentType getDoctype()
        {
            DocumentTypeJNIImpl __return_value__ = new DocumentTypeJNIImpl(getDoctype_mid11.CallObject(this));
            return __return_value__;
        }
        public Element getDocumentElement()
        {
            ElementJNIImpl __return_value__ = new ElementJNIImpl(getDocumentElement_mid12.CallObject(this));
            return __return_value__;
        }
        /// <summary>
        /// String results are not converted to System.String: the raw reference is wrapped in the
        /// bridge's java.lang.String type.
        /// </summary>
        public java.lang.String getDocumentURI()
        {
            java.lang.String __return_value__ = new java.lang.String(getDocumentURI_mid13.CallObject(this));
            return __return_value__;
        }
        public DOMConfiguration getDomConfig()
        {
            DOMConfigurationJNIImpl __return_value__ = new DOMConfigurationJNIImpl(getDomConfig_mid14.CallObject(this));
            return __return_value__;
        }
        public Element getElementById(java.lang.String arg0)
        {
            ElementJNIImpl __return_value__ = new ElementJNIImpl(getElementById_mid15.CallObject(this, arg0));
            return __return_value__;
        }
        public DOMImplementation getImplementation()
        {
            DOMImplementationJNIImpl __return_value__ = new DOMImplementationJNIImpl(getImplementation_mid16.CallObject(this));
            return __return_value__;
        }
        public java.lang.String getInputEncoding()
        {
            java.lang.String __return_value__ = new java.lang.String(getInputEncoding_mid17.CallObject(this));
            return __return_value__;
        }
        /// <summary>
        /// Primitive results cross the bridge as C# values through CallBoolean, so no wrapper
        /// object is created.
        /// </summary>
        public global::System.Boolean getStrictErrorChecking()
        {
            bool __return_value__ = getStrictErrorChecking_mid18.CallBoolean(this);
            return __return_value__;
        }
        public java.lang.String getXmlEncoding()
        {
            java.lang.String __return_value__ = new java.lang.String(getXmlEncoding_mid19.CallObject(this));
            return __return_value__;
        }
        public global::System.Boolean getXmlStandalone()
        {
            bool __return_value__ = getXmlStandalone_mid20.CallBoolean(this);
            return __return_value__;
        }
        public java.lang.String getXmlVersion()
        {
            java.lang.String __return_value__ = new java.lang.String(getXmlVersion_mid21.CallObject(this));
            return __return_value__;
        }
        /// <summary>
        /// In the DOM the boolean selects a deep import. It travels as the Z argument from the
        /// descriptor, and the imported copy is wrapped as a general NodeJNIImpl.
        /// </summary>
        public Node importNode(Node arg0, global::System.Boolean arg1)
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(importNode_mid22.CallObject(this, arg0, arg1));
            return __return_value__;
        }
        /// <summary>
        /// Nothing comes back, so CallVoid is used and all effects stay on the Java side.
        /// </summary>
        public void normalizeDocument()
        {
            normalizeDocument_mid23.CallVoid(this);
        }
        /// <summary>
        /// Three arguments: the node, then two strings, which in the DOM are the namespace URI and
        /// the qualified name. The DOM allows the returned node to differ from arg0, and it is
        /// wrapped fresh here in either case.
        /// </summary>
        public Node renameNode(Node arg0, java.lang.String arg1, java.lang.String arg2)
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(renameNode_mid24.CallObject(this, arg0, arg1, arg2));
            return __return_value__;
        }
        public void setDocumentURI(java.lang.String arg0)
        {
            setDocumentURI_mid25.CallVoid(this, arg0);
        }
        /// <summary>
        /// The C# bool is supplied as the Z argument of the (Z)V descriptor.
        /// </summary>
        public void setStrictErrorChecking(global::System.Boolean arg0)
        {
            setStrictErrorChecking_mid26.CallVoid(this, arg0);
        }
        public void setXmlStandalone(global::System.Boolean arg0)
        {
            setXmlStandalone_mid27.CallVoid(this, arg0);
        }
        public void setXmlVersion(java.lang.String arg0)
        {
            setXmlVersion_mid28.CallVoid(this, arg0);
        }
        /// <summary>
        /// Returns the Java NodeList wrapped as NodeListJNIImpl. In the DOM this list is live, so
        /// reads through it reflect later changes to the Java tree.
        /// </summary>
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
        {
            NodeListJNIImpl __return_value__ = new NodeListJNIImpl(getElementsByTagName_mid29.CallObject(this, arg0));
            return __return_value__;
        }
        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            NodeListJNIImpl __return_value__ = new NodeListJNIImpl(getElementsByTagNameNS_mid30.CallObject(this, arg0, arg1));
            return __return_value__;
        }
        public void normalize()
        {
            normalize_mid31.CallVoid(this);
        }
        public global::System.Boolean isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            bool __return_value__ = isSupported_mid32.CallBoolean(this, arg0, arg1);
            return __return_value__;
        }
        public NamedNodeMap getAttributes()
        {
            NamedNodeMapJNIImpl __return_value__ = new NamedNodeMapJNIImpl(getAttributes_mid33.CallObject(this));
            return __return_value__;
        }
        public Node removeChild(Node arg0)
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(removeChild_mid34.CallObject(this, arg0));
            return __return_value__;
        }
        public java.lang.String getLocalName()
        {
            java.lang.String __return_value__ = new java.lang.String(getLocalName_mid35.CallObject(this));
            return __return_value__;
        }
        /// <summary>
        /// In the DOM the result is the appended node itself, yet the C# object returned is a new
        /// NodeJNIImpl wrapper, not arg0.
        /// </summary>
        public Node appendChild(Node arg0)
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(appendChild_mid36.CallObject(this, arg0));
            return __return_value__;
        }
        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid37.CallVoid(this, arg0);
        }
        /// <summary>
        /// The boolean selects a deep clone in the DOM. The copy is wrapped as a general
        /// NodeJNIImpl even though cloning a Document yields a Document in Java.
        /// </summary>
        public Node cloneNode(global::System.Boolean arg0)
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(cloneNode_mid38.CallObject(this, arg0));
            return __return_value__;
        }
        /// <summary>
        /// The raw bit mask is returned unchanged as an Int16; decoding it against the DOM
        /// DOCUMENT_POSITION constants is left to the caller.
        /// </summary>
        public global::System.Int16 compareDocumentPosition(Node arg0)
        {
            short __return_value__ = compareDocumentPosition_mid39.CallShort(this, arg0);
            return __return_value__;
        }
        public java.lang.String getBaseURI()
        {
            java.lang.String __return_value__ = new java.lang.String(getBaseURI_mid40.CallObject(this));
            return __return_value__;
        }
        public NodeList getChildNodes()
        {
            NodeListJNIImpl __return_value__ = new NodeListJNIImpl(getChildNodes_mid41.CallObject(this));
            return __return_value__;
        }
        /// <summary>
        /// Whatever object Java returns is wrapped as a plain java.lang.Object, so this wrapper
        /// carries no more specific type.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.Object __return_value__ = new java.lang.Object(getFeature_mid42.CallObject(this, arg0, arg1));
            return __return_value__;
        }
        public Node getFirstChild()
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(getFirstChild_mid43.CallObject(this));
            return __return_value__;
        }
        public Node getLastChild()
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(getLastChild_mid44.CallObject(this));
            return __return_value__;
        }
        public java.lang.String getNamespaceURI()
        {
            java.lang.String __return_value__ = new java.lang.String(getNamespaceURI_mid45.CallObject(this));
            return __return_value__;
        }
        public Node getNextSibling()
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(getNextSibling_mid46.CallObject(this));
            return __return_value__;
        }
        public java.lang.String getNodeName()
        {
            java.lang.String __return_value__ = new java.lang.String(getNodeName_mid47.CallObject(this));
            return __return_value__;
        }
        /// <summary>
        /// For a Document the DOM defines this as DOCUMENT_NODE, whose value is 9. The short is
        /// returned as-is.
        /// </summary>
        public global::System.Int16 getNodeType()
        {
            short __return_value__ = getNodeType_mid48.CallShort(this);
            return __return_value__;
        }
        public java.lang.String getNodeValue()
        {
            java.lang.String __return_value__ = new java.lang.String(getNodeValue_mid49.CallObject(this));
            return __return_value__;
        }
        /// <summary>
        /// Wrapped as DocumentJNIImpl, the same class as this one. For a Document node the DOM
        /// defines the owner document as null.
        /// </summary>
        public Document getOwnerDocument()
        {
            DocumentJNIImpl __return_value__ = new DocumentJNIImpl(getOwnerDocument_mid50.CallObject(this));
            return __return_value__;
        }
        public Node getParentNode()
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(getParentNode_mid51.CallObject(this));
            return __return_value__;
        }
        public java.lang.String getPrefix()
        {
            java.lang.String __return_value__ = new java.lang.String(getPrefix_mid52.CallObject(this));
            return __return_value__;
        }
        public Node getPreviousSibling()
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(getPreviousSibling_mid53.CallObject(this));
            return __return_value__;
        }
        public java.lang.String getTextContent()
        {
            java.lang.String __return_value__ = new java.lang.String(getTextContent_mid54.CallObject(this));
            return __return_value__;
        }
        /// <summary>
        /// The stored object comes back as a plain java.lang.Object wrapper, with no more specific
        /// type attached.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0)
        {
            java.lang.Object __return_value__ = new java.lang.Object(getUserData_mid55.CallObject(this, arg0));
            return __return_value__;
        }
        public global::System.Boolean hasAttributes()
        {
            bool __return_value__ = hasAttributes_mid56.CallBoolean(this);
            return __return_value__;
        }
        public global::System.Boolean hasChildNodes()
        {
            bool __return_value__ = hasChildNodes_mid57.CallBoolean(this);
            return __return_value__;
        }
        /// <summary>
        /// Arguments are forwarded in order: in the DOM the first is the node to insert and the
        /// second the reference child it goes before.
        /// </summary>
        public Node insertBefore(Node arg0, Node arg1)
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(insertBefore_mid58.CallObject(this, arg0, arg1));
            return __return_value__;
        }
        public global::System.Boolean isDefaultNamespace(java.lang.String arg0)
        {
            bool __return_value__ = isDefaultNamespace_mid59.CallBoolean(this, arg0);
            return __return_value__;
        }
        public global::System.Boolean isEqualNode(Node arg0)
        {
            bool __return_value__ = isEqualNode_mid60.CallBoolean(this, arg0);
            return __return_value__;
        }
        /// <summary>
        /// Identity is decided on the Java side, so two distinct C# wrappers around the same Java
        /// node can still report true here.
        /// </summary>
        public global::System.Boolean isSameNode(Node arg0)
        {
            bool __return_value__ = isSameNode_mid61.CallBoolean(this, arg0);
            return __return_value__;
        }
        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String __return_value__ = new java.lang.String(lookupNamespaceURI_mid62.CallObject(this, arg0));
            return __return_value__;
        }
        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String __return_value__ = new java.lang.String(lookupPrefix_mid63.CallObject(this, arg0));
            return __return_value__;
        }
        /// <summary>
        /// Order matters: the new child comes first and the old child second, as in the DOM. The
        /// returned node is the replaced one, wrapped fresh.
        /// </summary>
        public Node replaceChild(Node arg0, Node arg1)
        {
            NodeJNIImpl __return_value__ = new NodeJNIImpl(replaceChild_mid64.CallObject(this, arg0, arg1));
            return __return_value__;
        }
        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid65.CallVoid(this, arg0);
        }
        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid66.CallVoid(this, arg0);
        }
        /// <summary>
        /// Passes the key, the data and the handler in that order. Returns the object previously
        /// stored under that key as a plain java.lang.Object wrapper.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
        {
            java.lang.Object __return_value__ = new java.lang.Object(setUserData_mid67.CallObject(this, arg0, arg1, arg2));
            return __return_value__;
        }
    }
}
