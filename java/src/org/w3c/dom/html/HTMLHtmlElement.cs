/*
 * Declares the C# contract for a Java DOM root html element. Its own members read and write the
 * version attribute, and the rest repeat the element and node operations. Java string types are
 * named as java.lang without global::, while DOM types carry global:: so their lookup starts at
 * the root namespace.
 */
namespace org.w3c.dom.html {
  /// <summary>
  /// Java interface org.w3c.dom.html.HTMLHtmlElement; HTMLHtmlElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface HTMLHtmlElement : global::org.w3c.dom.html.HTMLElement {
    /// <summary>
    /// Here the setter is declared before its getter; member order carries no meaning in a C#
    /// interface.
    /// </summary>
    void setVersion(java.lang.String arg0);
    java.lang.String getVersion();
    java.lang.String getId();
    java.lang.String getClassName();
    void setId(java.lang.String arg0);
    java.lang.String getTitle();
    void setTitle(java.lang.String arg0);
    void setClassName(java.lang.String arg0);
    void setLang(java.lang.String arg0);
    void setDir(java.lang.String arg0);
    java.lang.String getDir();
    java.lang.String getLang();
    /// <summary>
    /// Returns the named attribute's value; pair it with hasAttribute when an absent attribute must
    /// be told apart from an empty one.
    /// </summary>
    java.lang.String getAttribute(java.lang.String arg0);
    void setAttribute(java.lang.String arg0, java.lang.String arg1);
    void removeAttribute(java.lang.String arg0);
    java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1);
    global::org.w3c.dom.Attr getAttributeNode(java.lang.String arg0);
    global::org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1);
    global::org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0);
    global::org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1);
    global::org.w3c.dom.TypeInfo getSchemaTypeInfo();
    java.lang.String getTagName();
    bool hasAttribute(java.lang.String arg0);
    bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1);
    void removeAttributeNS(java.lang.String arg0, java.lang.String arg1);
    global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0);
    /// <summary>
    /// Takes the namespace URI, then the qualified name with any prefix, then the value.
    /// </summary>
    void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0);
    global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0);
    void setIdAttribute(java.lang.String arg0, bool arg1);
    void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2);
    void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1);
    void normalize();
    bool isSupported(java.lang.String arg0, java.lang.String arg1);
    global::org.w3c.dom.NamedNodeMap getAttributes();
    global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0);
    java.lang.String getLocalName();
    global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0);
    void setNodeValue(java.lang.String arg0);
    global::org.w3c.dom.Node cloneNode(bool arg0);
    /// <summary>
    /// The returned short combines DOM position flags. For a node inside this element it is 0x04
    /// (following) plus 0x10 (contained-by), which gives 20.
    /// </summary>
    short compareDocumentPosition(global::org.w3c.dom.Node arg0);
    java.lang.String getBaseURI();
    global::org.w3c.dom.NodeList getChildNodes();
    java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1);
    global::org.w3c.dom.Node getFirstChild();
    global::org.w3c.dom.Node getLastChild();
    java.lang.String getNamespaceURI();
    global::org.w3c.dom.Node getNextSibling();
    java.lang.String getNodeName();
    short getNodeType();
    java.lang.String getNodeValue();
    global::org.w3c.dom.Document getOwnerDocument();
    global::org.w3c.dom.Node getParentNode();
    java.lang.String getPrefix();
    global::org.w3c.dom.Node getPreviousSibling();
    java.lang.String getTextContent();
    /// <summary>
    /// Reads the object that setUserData stored under the key, or null when nothing was stored.
    /// </summary>
    java.lang.Object getUserData(java.lang.String arg0);
    bool hasAttributes();
    bool hasChildNodes();
    global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1);
    bool isDefaultNamespace(java.lang.String arg0);
    bool isEqualNode(global::org.w3c.dom.Node arg0);
    bool isSameNode(global::org.w3c.dom.Node arg0);
    /// <summary>
    /// Maps a prefix to the namespace URI in scope here; a null prefix asks for the default
    /// namespace.
    /// </summary>
    java.lang.String lookupNamespaceURI(java.lang.String arg0);
    /// <summary>
    /// The reverse of lookupNamespaceURI: returns a prefix bound to the URI, or null if none is
    /// bound.
    /// </summary>
    java.lang.String lookupPrefix(java.lang.String arg0);
    global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1);
    void setPrefix(java.lang.String arg0);
    void setTextContent(java.lang.String arg0);
    java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2);
  }
}
