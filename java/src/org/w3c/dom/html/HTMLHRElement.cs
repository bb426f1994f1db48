/*
 * Declares the C# contract for a Java DOM horizontal-rule element, with getter and setter pairs
 * for its size, width, alignment and no-shade presentation attributes, followed by the element and
 * node operations. Every type name carries global::, so lookup starts at the root namespace and a
 * nested namespace called java or org cannot capture it. Arguments and results are the
 * Java-mirrored proxy types, not managed strings or a managed DOM.
 */
using Caffeine.Jni;

namespace org.w3c.dom.html {
  /// <summary>
  /// Java interface org.w3c.dom.html.HTMLHRElement; HTMLHRElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface HTMLHRElement : global::org.w3c.dom.html.HTMLElement {
    /// <summary>
    /// Size and width stay strings, so values such as "3" for size or "50%" for width pass through
    /// unparsed.
    /// </summary>
    global::java.lang.String getSize();
    void setSize(global::java.lang.String arg0);
    global::java.lang.String getWidth();
    void setWidth(global::java.lang.String arg0);
    global::java.lang.String getAlign();
    void setAlign(global::java.lang.String arg0);
    /// <summary>
    /// Boolean view of the noshade attribute: it is true when the attribute is present, and
    /// setNoShade(false) removes the attribute rather than storing a value.
    /// </summary>
    bool getNoShade();
    void setNoShade(bool arg0);
    global::java.lang.String getId();
    global::java.lang.String getClassName();
    void setId(global::java.lang.String arg0);
    global::java.lang.String getTitle();
    void setTitle(global::java.lang.String arg0);
    void setClassName(global::java.lang.String arg0);
    void setLang(global::java.lang.String arg0);
    void setDir(global::java.lang.String arg0);
    global::java.lang.String getDir();
    global::java.lang.String getLang();
    /// <summary>
    /// Returns the attribute's string value. getAttributeNode returns null for an absent attribute,
    /// and hasAttribute is the direct presence test.
    /// </summary>
    global::java.lang.String getAttribute(global::java.lang.String arg0);
    void setAttribute(global::java.lang.String arg0, global::java.lang.String arg1);
    void removeAttribute(global::java.lang.String arg0);
    global::java.lang.String getAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.Attr getAttributeNode(global::java.lang.String arg0);
    global::org.w3c.dom.Attr getAttributeNodeNS(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.NodeList getElementsByTagName(global::java.lang.String arg0);
    global::org.w3c.dom.NodeList getElementsByTagNameNS(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.TypeInfo getSchemaTypeInfo();
    global::java.lang.String getTagName();
    bool hasAttribute(global::java.lang.String arg0);
    bool hasAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1);
    void removeAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0);
    void setAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2);
    global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0);
    global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0);
    void setIdAttribute(global::java.lang.String arg0, bool arg1);
    void setIdAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, bool arg2);
    void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1);
    void normalize();
    bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.NamedNodeMap getAttributes();
    global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0);
    global::java.lang.String getLocalName();
    global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0);
    void setNodeValue(global::java.lang.String arg0);
    global::org.w3c.dom.Node cloneNode(bool arg0);
    /// <summary>
    /// Returns a bit mask describing where the argument lies relative to this element. For an
    /// ancestor the result is 0x02 (preceding) plus 0x08 (contains), which gives 10.
    /// </summary>
    short compareDocumentPosition(global::org.w3c.dom.Node arg0);
    global::java.lang.String getBaseURI();
    global::org.w3c.dom.NodeList getChildNodes();
    global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.Node getFirstChild();
    global::org.w3c.dom.Node getLastChild();
    global::java.lang.String getNamespaceURI();
    global::org.w3c.dom.Node getNextSibling();
    global::java.lang.String getNodeName();
    /// <summary>
    /// Returns the DOM node type code, which is 1 (ELEMENT_NODE) for an element.
    /// </summary>
    short getNodeType();
    global::java.lang.String getNodeValue();
    global::org.w3c.dom.Document getOwnerDocument();
    global::org.w3c.dom.Node getParentNode();
    global::java.lang.String getPrefix();
    global::org.w3c.dom.Node getPreviousSibling();
    global::java.lang.String getTextContent();
    global::java.lang.Object getUserData(global::java.lang.String arg0);
    bool hasAttributes();
    bool hasChildNodes();
    /// <summary>
    /// Inserts the first argument before the second. A null reference node appends at the end, and
    /// a node already in the tree is moved, not copied.
    /// </summary>
    global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1);
    bool isDefaultNamespace(global::java.lang.String arg0);
    bool isEqualNode(global::org.w3c.dom.Node arg0);
    bool isSameNode(global::org.w3c.dom.Node arg0);
    global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0);
    global::java.lang.String lookupPrefix(global::java.lang.String arg0);
    /// <summary>
    /// The new child comes first and the old child second; the method returns the removed old
    /// child.
    /// </summary>
    global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1);
    void setPrefix(global::java.lang.String arg0);
    void setTextContent(global::java.lang.String arg0);
    global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2);
  }
}
