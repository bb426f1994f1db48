/*
 * Exposes a Java HTML DOM document to C# by forwarding its HTML document, document and node
 * members to a Java object through JNI method handles. The static constructor resolves the Java
 * HTMLDocument class once, then looks up one method handle per member and stores each in a static
 * readonly field that all instances share. Each instance method passes the wrapped reference and
 * its arguments to the matching handle, and picks CallObject, CallVoid, CallBoolean or CallShort
 * to suit the Java return type. Object results get a new C# wrapper of a fixed type on every call,
 * while boolean and short results are returned directly.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html {
  /// <summary>
  /// Sealed wrapper that implements HTMLDocument purely by delegation. It declares no instance
  /// fields, so an instance's whole state is the Java reference held by its java.lang.Object base.
  /// </summary>
  public sealed class
      HTMLDocumentJNIImpl :
          java.lang.Object,
          HTMLDocument {
    // JNI stub implementation

    private static readonly JClass clazz;

    /// <summary>
    /// Runs once, before the type is first used, and assigns every handle field. If any lookup here
    /// throws, the runtime reports a TypeInitializationException, and every later use of the type
    /// fails the same way.
    /// </summary>
    static HTMLDocumentJNIImpl() {
      // Must come first, because each GetMethod call below is made on this class object. Handles
      // for members declared on Document and Node are resolved against the HTMLDocument class too,
      // not against separate classes.
      clazz = JClass.ForName("org/w3c/dom/html/HTMLDocument");
      // Each descriptor is JNI notation: parameter types in parentheses, then the return type. So
      // "()Ljava/lang/String;" means no arguments, returning String. The name and descriptor must
      // match the Java declaration exactly for the method to be found, and the Call variant used
      // later has to fit the return letter.
      getURL_mid0 = clazz.GetMethod("getURL", "()Ljava/lang/String;");
      // V marks a void return, so the C# method that uses this handle calls CallVoid and returns
      // nothing.
      write_mid1 = clazz.GetMethod("write", "(Ljava/lang/String;)V");
      close_mid2 = clazz.GetMethod("close", "()V");
      open_mid3 = clazz.GetMethod("open", "()V");
      getTitle_mid4 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
      setTitle_mid5 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
      getCookie_mid6 = clazz.GetMethod("getCookie", "()Ljava/lang/String;");
      getDomain_mid7 = clazz.GetMethod("getDomain", "()Ljava/lang/String;");
      // Object return types name their DOM interface, and the C# method wraps the result in the
      // JNIImpl class for that interface, here HTMLElementJNIImpl.
      getBody_mid8 = clazz.GetMethod("getBody", "()Lorg/w3c/dom/html/HTMLElement;");
      writeln_mid9 = clazz.GetMethod("writeln", "(Ljava/lang/String;)V");
      setCookie_mid10 = clazz.GetMethod("setCookie", "(Ljava/lang/String;)V");
      // The five collection getters share one descriptor and differ only by method name, so a
      // wrong name here would bind the wrong Java method without any type mismatch.
      getApplets_mid11 = clazz.GetMethod(
          "getApplets", "()Lorg/w3c/dom/html/HTMLCollection;");
      getAnchors_mid12 = clazz.GetMethod(
          "getAnchors", "()Lorg/w3c/dom/html/HTMLCollection;");
      // Unlike the neighbouring collection getters, this returns NodeList rather than
      // HTMLCollection, so its C# method wraps the result with NodeListJNIImpl.
      getElementsByName_mid13 = clazz.GetMethod(
          "getElementsByName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
      getForms_mid14 = clazz.GetMethod(
          "getForms", "()Lorg/w3c/dom/html/HTMLCollection;");
      getImages_mid15 = clazz.GetMethod(
          "getImages", "()Lorg/w3c/dom/html/HTMLCollection;");
      getLinks_mid16 = clazz.GetMethod(
          "getLinks", "()Lorg/w3c/dom/html/HTMLCollection;");
      getReferrer_mid17 = clazz.GetMethod("getReferrer", "()Ljava/lang/String;");
      setBody_mid18 = clazz.GetMethod(
          "setBody", "(Lorg/w3c/dom/html/HTMLElement;)V");
      adoptNode_mid19 = clazz.GetMethod(
          "adoptNode", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      createAttribute_mid20 = clazz.GetMethod(
          "createAttribute", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
      // Two String parameters sit back to back in the descriptor with no separator between them;
      // the C# method passes its two arguments in that same order.
      createAttributeNS_mid21 = clazz.GetMethod(
          "createAttributeNS",
          "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
      createCDATASection_mid22 = clazz.GetMethod(
          "createCDATASection", "(Ljava/lang/String;)Lorg/w3c/dom/CDATASection;");
      createComment_mid23 = clazz.GetMethod(
          "createComment", "(Ljava/lang/String;)Lorg/w3c/dom/Comment;");
      createDocumentFragment_mid24 = clazz.GetMethod(
          "createDocumentFragment", "()Lorg/w3c/dom/DocumentFragment;");
      createElement_mid25 = clazz.GetMethod(
          "createElement", "(Ljava/lang/String;)Lorg/w3c/dom/Element;");
      createElementNS_mid26 = clazz.GetMethod(
          "createElementNS",
          "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Element;");
      createEntityReference_mid27 = clazz.GetMethod(
          "createEntityReference", "(Ljava/lang/String;)Lorg/w3c/dom/EntityReference;");
      createProcessingInstruction_mid28 = clazz.GetMethod(
          "createProcessingInstruction",
          "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/ProcessingInstruction;");
      createTextNode_mid29 = clazz.GetMethod(
          "createTextNode", "(Ljava/lang/String;)Lorg/w3c/dom/Text;");
      getDoctype_mid30 = clazz.GetMethod(
          "getDoctype", "()Lorg/w3c/dom/DocumentType;");
      getDocumentElement_mid31 = clazz.GetMethod(
          "getDocumentElement", "()Lorg/w3c/dom/Element;");
      getDocumentURI_mid32 = clazz.GetMethod("getDocumentURI", "()Ljava/lang/String;");
      getDomConfig_mid33 = clazz.GetMethod(
          "getDomConfig", "()Lorg/w3c/dom/DOMConfiguration;");
      getElementById_mid34 = clazz.GetMethod(
          "getElementById", "(Ljava/lang/String;)Lorg/w3c/dom/Element;");
      getImplementation_mid35 = clazz.GetMethod(
          "getImplementation", "()Lorg/w3c/dom/DOMImplementation;");
      getInputEncoding_mid36 = clazz.GetMethod(
          "getInputEncoding", "()Ljava/lang/String;");
      // Z is the JNI boolean. It is read back with CallBoolean and returned as a C# bool, with no
      // wrapper.
      getStrictErrorChecking_mid37 = clazz.GetMethod("getStrictErrorChecking", "()Z");
      getXmlEncoding_mid38 = clazz.GetMethod("getXmlEncoding", "()Ljava/lang/String;");
      getXmlStandalone_mid39 = clazz.GetMethod("getXmlStandalone", "()Z");
      getXmlVersion_mid40 = clazz.GetMethod("getXmlVersion", "()Ljava/lang/String;");
      // Mixed parameters: a Node reference followed by a Z boolean. They match importNode(Node,
      // bool) below, argument for argument.
      importNode_mid41 = clazz.GetMethod(
          "importNode", "(Lorg/w3c/dom/Node;Z)Lorg/w3c/dom/Node;");
      normalizeDocument_mid42 = clazz.GetMethod("normalizeDocument", "()V");
      // Three parameters in order: a Node, then two Strings. The C# method passes arg0, arg1, arg2
      // in exactly this sequence.
      renameNode_mid43 = clazz.GetMethod(
          "renameNode",
          "(Lorg/w3c/dom/Node;Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Node;");
      setDocumentURI_mid44 = clazz.GetMethod("setDocumentURI", "(Ljava/lang/String;)V");
      setStrictErrorChecking_mid45 = clazz.GetMethod(
          "setStrictErrorChecking", "(Z)V");
      setXmlStandalone_mid46 = clazz.GetMethod("setXmlStandalone", "(Z)V");
      setXmlVersion_mid47 = clazz.GetMethod("setXmlVersion", "(Ljava/lang/String;)V");
      getElementsByTagName_mid48 = clazz.GetMethod(
          "getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
      getElementsByTagNameNS_mid49 = clazz.GetMethod(
          "getElementsByTagNameNS",
          "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
      normalize_mid50 = clazz.GetMethod("normalize", "()V");
      isSupported_mid51 = clazz.GetMethod(
          "isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
      getAttributes_mid52 = clazz.GetMethod(
          "getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
      removeChild_mid53 = clazz.GetMethod(
          "removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      getLocalName_mid54 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
      appendChild_mid55 = clazz.GetMethod(
          "appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      setNodeValue_mid56 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
      cloneNode_mid57 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
      // S is the JNI short, read with CallShort. This and getNodeType are the only members that
      // return a short.
      compareDocumentPosition_mid58 = clazz.GetMethod(
          "compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
      getBaseURI_mid59 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
      getChildNodes_mid60 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
      getFeature_mid61 = clazz.GetMethod(
          "getFeature",
          "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
      getFirstChild_mid62 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
      getLastChild_mid63 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
      getNamespaceURI_mid64 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
      getNextSibling_mid65 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
      getNodeName_mid66 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
      getNodeType_mid67 = clazz.GetMethod("getNodeType", "()S");
      getNodeValue_mid68 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
      getOwnerDocument_mid69 = clazz.GetMethod(
          "getOwnerDocument", "()Lorg/w3c/dom/Document;");
      getParentNode_mid70 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
      getPrefix_mid71 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
      getPreviousSibling_mid72 = clazz.GetMethod(
          "getPreviousSibling", "()Lorg/w3c/dom/Node;");
      getTextContent_mid73 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
      getUserData_mid74 = clazz.GetMethod(
          "getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
      hasAttributes_mid75 = clazz.GetMethod("hasAttributes", "()Z");
      hasChildNodes_mid76 = clazz.GetMethod("hasChildNodes", "()Z");
      insertBefore_mid77 = clazz.GetMethod(
          "insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      isDefaultNamespace_mid78 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
      isEqualNode_mid79 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
      isSameNode_mid80 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
      lookupNamespaceURI_mid81 = clazz.GetMethod(
          "lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
      lookupPrefix_mid82 = clazz.GetMethod(
          "lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
      replaceChild_mid83 = clazz.GetMethod(
          "replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      setPrefix_mid84 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
      setTextContent_mid85 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
      // The descriptor is split across two string literals that are joined before the lookup, so
      // the split has no effect on the descriptor. It lists three parameters and an Object return.
      setUserData_mid86 = clazz.GetMethod(
          "setUserData",
          "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)" +
              "Ljava/lang/Object;");
    }

    /// <summary>
    /// Wraps an existing Java reference by handing it to the base class. The static handles are
    /// applied to whatever reference is passed, so it should refer to an object that implements the
    /// Java HTMLDocument interface.
    /// </summary>
    public HTMLDocumentJNIImpl(JObject other) : base(other) {}

    /// <summary>
    /// The new modifier hides any inherited JClass member. This one returns the interface class
    /// resolved in the static constructor, not the runtime class of a wrapped object.
    /// </summary>
    public static new JClass JClass {
      get {
        return clazz;
      }
    }


    /// <summary>
    /// Like every mid field below, this is assigned once in the static constructor and shared by
    /// all instances; static readonly prevents any later reassignment.
    /// </summary>
    private static readonly JMethod getURL_mid0;

    public java.lang.String
    getURL() {
      // Passing this gives the handle the wrapped Java reference as its call target. The result is
      // wrapped in a new java.lang.String on every call, and since new always yields an object,
      // callers cannot detect a missing Java value with a C# null check on it.
      var __ret = new java.lang.String(getURL_mid0.CallObject(this));
      return __ret;
    }

    private static readonly JMethod write_mid1;

    public void
    write(java.lang.String arg0) {
      // The argument goes to the handle unchanged. CallVoid is used because the descriptor
      // declares a void return.
      write_mid1.CallVoid(this, arg0);
    }

    private static readonly JMethod close_mid2;

    public void
    close() {
      // No arguments besides the target, matching the "()V" descriptor.
      close_mid2.CallVoid(this);
    }

    private static readonly JMethod open_mid3;

    public void
    open() {
      // open, write, writeln and close each forward a single call. This wrapper keeps no state
      // between them, so any required order is enforced, if at all, by the Java object.
      open_mid3.CallVoid(this);
    }

    private static readonly JMethod getTitle_mid4;

    public java.lang.String
    getTitle() {
      // Same pattern as getURL: a fresh string wrapper around the Java result on each call.
      var __ret = new java.lang.String(getTitle_mid4.CallObject(this));
      return __ret;
    }

    private static readonly JMethod setTitle_mid5;

    public void
    setTitle(java.lang.String arg0) {
      // Forwards the new title as given; nothing is cached on the C# side, so the next getTitle
      // asks Java again.
      setTitle_mid5.CallVoid(this, arg0);
    }

    private static readonly JMethod getCookie_mid6;

    public java.lang.String
    getCookie() {
      // Returns the cookie string from the Java object; setCookie below passes its argument
      // through the same way, and no value is kept here between the two.
      var __ret = new java.lang.String(getCookie_mid6.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getDomain_mid7;

    public java.lang.String
    getDomain() {
      var __ret = new java.lang.String(getDomain_mid7.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getBody_mid8;

    public HTMLElement
    getBody() {
      // The result is always wrapped as HTMLElementJNIImpl, whatever the element's concrete Java
      // type. It is also a new wrapper each time, so two calls give different C# objects for one
      // body; compare nodes with isSameNode, not reference equality.
      var __ret = new HTMLElementJNIImpl(getBody_mid8.CallObject(this));
      return __ret;
    }

    private static readonly JMethod writeln_mid9;

    public void
    writeln(java.lang.String arg0) {
      // Same shape as write. Only the Java method differs, so the two handles must not be swapped.
      writeln_mid9.CallVoid(this, arg0);
    }

    private static readonly JMethod setCookie_mid10;

    public void
    setCookie(java.lang.String arg0) {
      setCookie_mid10.CallVoid(this, arg0);
    }

    private static readonly JMethod getApplets_mid11;

    public HTMLCollection
    getApplets() {
      // Wrapped as HTMLCollectionJNIImpl. Each call asks Java again and builds a new wrapper, so
      // holding the result avoids repeated calls.
      var __ret = new HTMLCollectionJNIImpl(getApplets_mid11.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getAnchors_mid12;

    public HTMLCollection
    getAnchors() {
      var __ret = new HTMLCollectionJNIImpl(getAnchors_mid12.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getElementsByName_mid13;

    public NodeList
    getElementsByName(java.lang.String arg0) {
      // The name argument is forwarded unchanged; the returned list is wrapped as NodeListJNIImpl.
      var __ret = new NodeListJNIImpl(getElementsByName_mid13.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod getForms_mid14;

    public HTMLCollection
    getForms() {
      var __ret = new HTMLCollectionJNIImpl(getForms_mid14.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getImages_mid15;

    public HTMLCollection
    getImages() {
      var __ret = new HTMLCollectionJNIImpl(getImages_mid15.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getLinks_mid16;

    public HTMLCollection
    getLinks() {
      var __ret = new HTMLCollectionJNIImpl(getLinks_mid16.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getReferrer_mid17;

    public java.lang.String
    getReferrer() {
      var __ret = new java.lang.String(getReferrer_mid17.CallObject(this));
      return __ret;
    }

    private static readonly JMethod setBody_mid18;

    public void
    setBody(HTMLElement arg0) {
      // The HTMLElement argument is passed straight to the handle, so the library's own argument
      // conversion decides how it reaches Java.
      setBody_mid18.CallVoid(this, arg0);
    }

    private static readonly JMethod adoptNode_mid19;

    public Node
    adoptNode(Node arg0) {
      // The adopted node comes back wrapped as a generic NodeJNIImpl, even if the node is an
      // element, and as a new wrapper distinct from arg0.
      var __ret = new NodeJNIImpl(adoptNode_mid19.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod createAttribute_mid20;

    public Attr
    createAttribute(java.lang.String arg0) {
      var __ret = new AttrJNIImpl(createAttribute_mid20.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod createAttributeNS_mid21;

    public Attr
    createAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      // Arguments follow the DOM signature order: namespace URI first, then qualified name.
      var __ret = new AttrJNIImpl(createAttributeNS_mid21.CallObject(this, arg0, arg1));
      return __ret;
    }

    private static readonly JMethod createCDATASection_mid22;

    public CDATASection
    createCDATASection(java.lang.String arg0) {
      // Wraps the new section as CDATASectionJNIImpl; the data string is forwarded as is.
      var __ret = new CDATASectionJNIImpl(createCDATASection_mid22.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod createComment_mid23;

    public Comment
    createComment(java.lang.String arg0) {
      var __ret = new CommentJNIImpl(createComment_mid23.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod createDocumentFragment_mid24;

    public DocumentFragment
    createDocumentFragment() {
      // No input, so the call passes only the target, and the result is wrapped as
      // DocumentFragmentJNIImpl.
      var __ret = new DocumentFragmentJNIImpl(createDocumentFragment_mid24.CallObject(this));
      return __ret;
    }

    private static readonly JMethod createElement_mid25;

    public Element
    createElement(java.lang.String arg0) {
      // Wrapped as ElementJNIImpl rather than HTMLElementJNIImpl, so the static type of the result
      // is the plain DOM Element.
      var __ret = new ElementJNIImpl(createElement_mid25.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod createElementNS_mid26;

    public Element
    createElementNS(java.lang.String arg0, java.lang.String arg1) {
      var __ret = new ElementJNIImpl(createElementNS_mid26.CallObject(this, arg0, arg1));
      return __ret;
    }

    private static readonly JMethod createEntityReference_mid27;

    public EntityReference
    createEntityReference(java.lang.String arg0) {
      // Forwards the entity name and wraps the result as EntityReferenceJNIImpl.
      var __ret = new EntityReferenceJNIImpl(createEntityReference_mid27.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod createProcessingInstruction_mid28;

    public ProcessingInstruction
    createProcessingInstruction(java.lang.String arg0, java.lang.String arg1) {
      // Arguments are the target then the data, in DOM order; the result is wrapped as
      // ProcessingInstructionJNIImpl.
      var __ret = new ProcessingInstructionJNIImpl(createProcessingInstruction_mid28.CallObject(this, arg0, arg1));
      return __ret;
    }

    private static readonly JMethod createTextNode_mid29;

    public Text
    createTextNode(java.lang.String arg0) {
      // Forwards the text unchanged and wraps the new node as TextJNIImpl.
      var __ret = new TextJNIImpl(createTextNode_mid29.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod getDoctype_mid30;

    public DocumentType
    getDoctype() {
      // Always builds a DocumentTypeJNIImpl around the Java result, with no check of its own on
      // what Java returned.
      var __ret = new DocumentTypeJNIImpl(getDoctype_mid30.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getDocumentElement_mid31;

    public Element
    getDocumentElement() {
      var __ret = new ElementJNIImpl(getDocumentElement_mid31.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getDocumentURI_mid32;

    public java.lang.String
    getDocumentURI() {
      var __ret = new java.lang.String(getDocumentURI_mid32.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getDomConfig_mid33;

    public DOMConfiguration
    getDomConfig() {
      // Wrapped as DOMConfigurationJNIImpl; each call yields a separate wrapper.
      var __ret = new DOMConfigurationJNIImpl(getDomConfig_mid33.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getElementById_mid34;

    public Element
    getElementById(java.lang.String arg0) {
      // The id lookup happens entirely in Java; this method only forwards the string and wraps the
      // element.
      var __ret = new ElementJNIImpl(getElementById_mid34.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod getImplementation_mid35;

    public DOMImplementation
    getImplementation() {
      var __ret = new DOMImplementationJNIImpl(getImplementation_mid35.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getInputEncoding_mid36;

    public java.lang.String
    getInputEncoding() {
      var __ret = new java.lang.String(getInputEncoding_mid36.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getStrictErrorChecking_mid37;

    public bool
    getStrictErrorChecking() {
      // CallBoolean yields the value directly, so no wrapper is made. The bool and short members
      // are the only ones here that return C# value types.
      var __ret = getStrictErrorChecking_mid37.CallBoolean(this);
      return __ret;
    }

    private static readonly JMethod getXmlEncoding_mid38;

    public java.lang.String
    getXmlEncoding() {
      var __ret = new java.lang.String(getXmlEncoding_mid38.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getXmlStandalone_mid39;

    public bool
    getXmlStandalone() {
      var __ret = getXmlStandalone_mid39.CallBoolean(this);
      return __ret;
    }

    private static readonly JMethod getXmlVersion_mid40;

    public java.lang.String
    getXmlVersion() {
      var __ret = new java.lang.String(getXmlVersion_mid40.CallObject(this));
      return __ret;
    }

    private static readonly JMethod importNode_mid41;

    public Node
    importNode(Node arg0, bool arg1) {
      // arg1 is the DOM deep flag, passed as the JNI boolean that the Z in the descriptor expects.
      var __ret = new NodeJNIImpl(importNode_mid41.CallObject(this, arg0, arg1));
      return __ret;
    }

    private static readonly JMethod normalizeDocument_mid42;

    public void
    normalizeDocument() {
      // Takes no arguments and returns nothing; any change happens inside the Java document.
      normalizeDocument_mid42.CallVoid(this);
    }

    private static readonly JMethod renameNode_mid43;

    public Node
    renameNode(Node arg0, java.lang.String arg1, java.lang.String arg2) {
      // Passes the node, namespace URI and qualified name in that order. The result is a new
      // NodeJNIImpl even when Java returns the same node it was given.
      var __ret = new NodeJNIImpl(renameNode_mid43.CallObject(this, arg0, arg1, arg2));
      return __ret;
    }

    private static readonly JMethod setDocumentURI_mid44;

    public void
    setDocumentURI(java.lang.String arg0) {
      setDocumentURI_mid44.CallVoid(this, arg0);
    }

    private static readonly JMethod setStrictErrorChecking_mid45;

    public void
    setStrictErrorChecking(bool arg0) {
      // The bool reaches Java as the Z parameter declared in the descriptor.
      setStrictErrorChecking_mid45.CallVoid(this, arg0);
    }

    private static readonly JMethod setXmlStandalone_mid46;

    public void
    setXmlStandalone(bool arg0) {
      setXmlStandalone_mid46.CallVoid(this, arg0);
    }

    private static readonly JMethod setXmlVersion_mid47;

    public void
    setXmlVersion(java.lang.String arg0) {
      setXmlVersion_mid47.CallVoid(this, arg0);
    }

    private static readonly JMethod getElementsByTagName_mid48;

    public NodeList
    getElementsByTagName(java.lang.String arg0) {
      var __ret = new NodeListJNIImpl(getElementsByTagName_mid48.CallObject(this, arg0));
      // Tag matching is done by Java; the C# side only wraps the resulting list.
      return __ret;
    }

    private static readonly JMethod getElementsByTagNameNS_mid49;

    public NodeList
    getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
      // Namespace URI first, then local name, matching the descriptor's two String parameters.
      var __ret = new NodeListJNIImpl(getElementsByTagNameNS_mid49.CallObject(this, arg0, arg1));
      return __ret;
    }

    private static readonly JMethod normalize_mid50;

    public void
    normalize() {
      normalize_mid50.CallVoid(this);
    }

    private static readonly JMethod isSupported_mid51;

    public bool
    isSupported(java.lang.String arg0, java.lang.String arg1) {
      // Feature then version, as the two String parameters, with the boolean answer returned
      // directly.
      var __ret = isSupported_mid51.CallBoolean(this, arg0, arg1);
      return __ret;
    }

    private static readonly JMethod getAttributes_mid52;

    public NamedNodeMap
    getAttributes() {
      var __ret = new NamedNodeMapJNIImpl(getAttributes_mid52.CallObject(this));
      return __ret;
    }

    private static readonly JMethod removeChild_mid53;

    public Node
    removeChild(Node arg0) {
      // Returns the removed node in a new NodeJNIImpl, separate from the wrapper the caller passed
      // in.
      var __ret = new NodeJNIImpl(removeChild_mid53.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod getLocalName_mid54;

    public java.lang.String
    getLocalName() {
      var __ret = new java.lang.String(getLocalName_mid54.CallObject(this));
      return __ret;
    }

    private static readonly JMethod appendChild_mid55;

    public Node
    appendChild(Node arg0) {
      // Same pattern as removeChild: the argument is forwarded and the returned node gets a fresh
      // generic wrapper.
      var __ret = new NodeJNIImpl(appendChild_mid55.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod setNodeValue_mid56;

    public void
    setNodeValue(java.lang.String arg0) {
      setNodeValue_mid56.CallVoid(this, arg0);
    }

    private static readonly JMethod cloneNode_mid57;

    public Node
    cloneNode(bool arg0) {
      // arg0 is the deep flag. The copy is wrapped as NodeJNIImpl, not as this class.
      var __ret = new NodeJNIImpl(cloneNode_mid57.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod compareDocumentPosition_mid58;

    public short
    compareDocumentPosition(Node arg0) {
      // The short is returned unchanged. In the DOM Level 3 interface it is a bit mask, so test
      // single bits: for example, a node that contains and precedes this one sets 0x08 and 0x02,
      // giving 10.
      var __ret = compareDocumentPosition_mid58.CallShort(this, arg0);
      return __ret;
    }

    private static readonly JMethod getBaseURI_mid59;

    public java.lang.String
    getBaseURI() {
      var __ret = new java.lang.String(getBaseURI_mid59.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getChildNodes_mid60;

    public NodeList
    getChildNodes() {
      var __ret = new NodeListJNIImpl(getChildNodes_mid60.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getFeature_mid61;

    public java.lang.Object
    getFeature(java.lang.String arg0, java.lang.String arg1) {
      // Wrapped as a plain java.lang.Object, so the result's static type carries no DOM interface,
      // whatever the Java object is.
      var __ret = new java.lang.Object(getFeature_mid61.CallObject(this, arg0, arg1));
      return __ret;
    }

    private static readonly JMethod getFirstChild_mid62;

    public Node
    getFirstChild() {
      // First and last child both use the generic NodeJNIImpl wrapper, regardless of node kind.
      var __ret = new NodeJNIImpl(getFirstChild_mid62.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getLastChild_mid63;

    public Node
    getLastChild() {
      var __ret = new NodeJNIImpl(getLastChild_mid63.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getNamespaceURI_mid64;

    public java.lang.String
    getNamespaceURI() {
      var __ret = new java.lang.String(getNamespaceURI_mid64.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getNextSibling_mid65;

    public Node
    getNextSibling() {
      var __ret = new NodeJNIImpl(getNextSibling_mid65.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getNodeName_mid66;

    public java.lang.String
    getNodeName() {
      var __ret = new java.lang.String(getNodeName_mid66.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getNodeType_mid67;

    public short
    getNodeType() {
      // Read with CallShort and returned as is; for a DOM document node the standard value is 9.
      var __ret = getNodeType_mid67.CallShort(this);
      return __ret;
    }

    private static readonly JMethod getNodeValue_mid68;

    public java.lang.String
    getNodeValue() {
      var __ret = new java.lang.String(getNodeValue_mid68.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getOwnerDocument_mid69;

    public Document
    getOwnerDocument() {
      // Wrapped as DocumentJNIImpl rather than as this class, so the result's static type is
      // Document, not HTMLDocument.
      var __ret = new DocumentJNIImpl(getOwnerDocument_mid69.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getParentNode_mid70;

    public Node
    getParentNode() {
      var __ret = new NodeJNIImpl(getParentNode_mid70.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getPrefix_mid71;

    public java.lang.String
    getPrefix() {
      var __ret = new java.lang.String(getPrefix_mid71.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getPreviousSibling_mid72;

    public Node
    getPreviousSibling() {
      var __ret = new NodeJNIImpl(getPreviousSibling_mid72.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getTextContent_mid73;

    public java.lang.String
    getTextContent() {
      var __ret = new java.lang.String(getTextContent_mid73.CallObject(this));
      return __ret;
    }

    private static readonly JMethod getUserData_mid74;

    public java.lang.Object
    getUserData(java.lang.String arg0) {
      // Like getFeature, the stored value comes back typed only as java.lang.Object.
      var __ret = new java.lang.Object(getUserData_mid74.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod hasAttributes_mid75;

    public bool
    hasAttributes() {
      var __ret = hasAttributes_mid75.CallBoolean(this);
      return __ret;
    }

    private static readonly JMethod hasChildNodes_mid76;

    public bool
    hasChildNodes() {
      var __ret = hasChildNodes_mid76.CallBoolean(this);
      return __ret;
    }

    private static readonly JMethod insertBefore_mid77;

    public Node
    insertBefore(Node arg0, Node arg1) {
      // Arguments follow DOM order: the node to insert, then the reference child it goes before.
      var __ret = new NodeJNIImpl(insertBefore_mid77.CallObject(this, arg0, arg1));
      return __ret;
    }

    private static readonly JMethod isDefaultNamespace_mid78;

    public bool
    isDefaultNamespace(java.lang.String arg0) {
      var __ret = isDefaultNamespace_mid78.CallBoolean(this, arg0);
      return __ret;
    }

    private static readonly JMethod isEqualNode_mid79;

    public bool
    isEqualNode(Node arg0) {
      var __ret = isEqualNode_mid79.CallBoolean(this, arg0);
      return __ret;
    }

    private static readonly JMethod isSameNode_mid80;

    public bool
    isSameNode(Node arg0) {
      // The identity check runs in Java. Because every getter here builds a fresh wrapper, this is
      // how to tell whether two wrappers refer to one node.
      var __ret = isSameNode_mid80.CallBoolean(this, arg0);
      return __ret;
    }

    private static readonly JMethod lookupNamespaceURI_mid81;

    public java.lang.String
    lookupNamespaceURI(java.lang.String arg0) {
      // The prefix is forwarded, and the URI string is wrapped like every other string result.
      var __ret = new java.lang.String(lookupNamespaceURI_mid81.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod lookupPrefix_mid82;

    public java.lang.String
    lookupPrefix(java.lang.String arg0) {
      var __ret = new java.lang.String(lookupPrefix_mid82.CallObject(this, arg0));
      return __ret;
    }

    private static readonly JMethod replaceChild_mid83;

    public Node
    replaceChild(Node arg0, Node arg1) {
      // DOM order again: the new child first, then the child it replaces. The returned node is
      // wrapped as NodeJNIImpl.
      var __ret = new NodeJNIImpl(replaceChild_mid83.CallObject(this, arg0, arg1));
      return __ret;
    }

    private static readonly JMethod setPrefix_mid84;

    public void
    setPrefix(java.lang.String arg0) {
      setPrefix_mid84.CallVoid(this, arg0);
    }

    private static readonly JMethod setTextContent_mid85;

    public void
    setTextContent(java.lang.String arg0) {
      // Forwards the text in one call; whatever replacement of children follows is done by the
      // Java side.
      setTextContent_mid85.CallVoid(this, arg0);
    }

    private static readonly JMethod setUserData_mid86;

    public java.lang.Object
    setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
      // Passes the key, the data object and the handler in descriptor order. The returned Object
      // is wrapped in a new java.lang.Object, like getUserData.
      var __ret = new java.lang.Object(setUserData_mid86.CallObject(this, arg0, arg1, arg2));
      return __ret;
    }
  }
}
