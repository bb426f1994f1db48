/*
 * Declares the DOM document node, root of a tree and factory for the other node kinds: the create*
 * methods make nodes owned by this document but not yet placed in it, so each must then be
 * attached with appendChild or insertBefore. Nodes from another document come in through
 * importNode, which copies, or adoptNode, which moves. The getXml and setXml members carry the XML
 * declaration values, and getDomConfig holds the settings normalizeDocument applies.
 */
namespace org.w3c.dom {
  using global::System;
  using global::Caffeine.Jni;
  using global::java.lang;
  /// <summary>
  /// Java interface org.w3c.dom.Document; DocumentJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Document : global::org.w3c.dom.Node {
    /// <summary>
    /// Detaches the node from its old parent and document and returns it, or returns null when it
    /// can't be adopted.
    /// </summary>
    Node adoptNode(Node arg0);
    Attr createAttribute(java.lang.String arg0);
    Attr createAttributeNS(java.lang.String arg0, java.lang.String arg1);
    CDATASection createCDATASection(java.lang.String arg0);
    Comment createComment(java.lang.String arg0);
    DocumentFragment createDocumentFragment();
    Element createElement(java.lang.String arg0);
    Element createElementNS(java.lang.String arg0, java.lang.String arg1);
    EntityReference createEntityReference(java.lang.String arg0);
    ProcessingInstruction createProcessingInstruction(java.lang.String arg0, java.lang.String arg1);
    Text createTextNode(java.lang.String arg0);
    DocumentType getDoctype();
    Element getDocumentElement();
    java.lang.String getDocumentURI();
    DOMConfiguration getDomConfig();
    /// <summary>
    /// Matches only attributes of ID type, so an attribute merely named id counts only once a DTD,
    /// schema or setIdAttribute call makes it one; returns null when nothing matches.
    /// </summary>
    Element getElementById(java.lang.String arg0);
    DOMImplementation getImplementation();
    java.lang.String getInputEncoding();
    global::System.Boolean getStrictErrorChecking();
    java.lang.String getXmlEncoding();
    global::System.Boolean getXmlStandalone();
    java.lang.String getXmlVersion();
    /// <summary>
    /// arg1 true copies the whole subtree; false copies the node alone, though an element still
    /// brings its attributes; the source stays unchanged in its own document.
    /// </summary>
    Node importNode(Node arg0, global::System.Boolean arg1);
    void normalizeDocument();
    /// <summary>
    /// Renames to namespace arg1 and qualified name arg2, in place where possible, otherwise by
    /// returning a new node that replaces the old.
    /// </summary>
    Node renameNode(Node arg0, java.lang.String arg1, java.lang.String arg2);
    void setDocumentURI(java.lang.String arg0);
    void setStrictErrorChecking(global::System.Boolean arg0);
    void setXmlStandalone(global::System.Boolean arg0);
    void setXmlVersion(java.lang.String arg0);
    org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0);
    org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1);
    void normalize();
    global::System.Boolean isSupported(java.lang.String arg0, java.lang.String arg1);
    NamedNodeMap getAttributes();
    Node removeChild(Node arg0);
    java.lang.String getLocalName();
    Node appendChild(Node arg0);
    void setNodeValue(java.lang.String arg0);
    Node cloneNode(global::System.Boolean arg0);
    global::System.Int16 compareDocumentPosition(Node arg0);
    java.lang.String getBaseURI();
    NodeList getChildNodes();
    java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1);
    Node getFirstChild();
    Node getLastChild();
    java.lang.String getNamespaceURI();
    Node getNextSibling();
    java.lang.String getNodeName();
    global::System.Int16 getNodeType();
    java.lang.String getNodeValue();
    Document getOwnerDocument();
    Node getParentNode();
    java.lang.String getPrefix();
    Node getPreviousSibling();
    java.lang.String getTextContent();
    java.lang.Object getUserData(java.lang.String arg0);
    global::System.Boolean hasAttributes();
    global::System.Boolean hasChildNodes();
    Node insertBefore(Node arg0, Node arg1);
    global::System.Boolean isDefaultNamespace(java.lang.String arg0);
    global::System.Boolean isEqualNode(Node arg0);
    global::System.Boolean isSameNode(Node arg0);
    java.lang.String lookupNamespaceURI(java.lang.String arg0);
    java.lang.String lookupPrefix(java.lang.String arg0);
    Node replaceChild(Node arg0, Node arg1);
    void setPrefix(java.lang.String arg0);
    void setTextContent(java.lang.String arg0);
    java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2);
  }
}
