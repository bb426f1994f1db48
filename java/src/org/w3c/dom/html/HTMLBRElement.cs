/*
 * The HTML br element as stacked member sets: its own clear attribute, the generic HTMLElement
 * attributes (id, class, title, lang, dir), then the full Element and Node sets repeated with
 * unchanged signatures. Attr, NodeList, TypeInfo and the other short names resolve to org.w3c.dom
 * types because org.w3c.dom.html is nested inside that namespace.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html {
  /// <summary>
  /// Java interface org.w3c.dom.html.HTMLBRElement; HTMLBRElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface HTMLBRElement : global::org.w3c.dom.html.HTMLElement {
    /// <summary>
    /// clear is the string attribute that controls how the line break flows around floating
    /// content, with values such as left, right, all or none.
    /// </summary>
    java.lang.String getClear();
    void setClear(java.lang.String arg0);
    java.lang.String getId();
    /// <summary>
    /// getClassName and setClassName read and write the HTML class attribute.
    /// </summary>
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
    /// Name-based attribute access; the NS variants below it take the namespace URI first, then the
    /// local or qualified name.
    /// </summary>
    java.lang.String getAttribute(java.lang.String arg0);
    void setAttribute(java.lang.String arg0, java.lang.String arg1);
    void removeAttribute(java.lang.String arg0);
    java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1);
    Attr getAttributeNode(java.lang.String arg0);
    Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1);
    NodeList getElementsByTagName(java.lang.String arg0);
    NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1);
    TypeInfo getSchemaTypeInfo();
    java.lang.String getTagName();
    bool hasAttribute(java.lang.String arg0);
    bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1);
    void removeAttributeNS(java.lang.String arg0, java.lang.String arg1);
    Attr removeAttributeNode(Attr arg0);
    void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);
    Attr setAttributeNode(Attr arg0);
    Attr setAttributeNodeNS(Attr arg0);
    /// <summary>
    /// When arg1 is true, marks attribute arg0 as a user-determined ID so the document's
    /// getElementById can find this element by that attribute's value; false removes the mark.
    /// </summary>
    void setIdAttribute(java.lang.String arg0, bool arg1);
    void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2);
    void setIdAttributeNode(Attr arg0, bool arg1);
    /// <summary>
    /// From here on the members repeat Node. Redeclaring them hides the inherited ones, so any
    /// class that implements HTMLBRElement needs only a single implementation per name.
    /// </summary>
    void normalize();
    bool isSupported(java.lang.String arg0, java.lang.String arg1);
    NamedNodeMap getAttributes();
    Node removeChild(Node arg0);
    java.lang.String getLocalName();
    Node appendChild(Node arg0);
    void setNodeValue(java.lang.String arg0);
    Node cloneNode(bool arg0);
    short compareDocumentPosition(Node arg0);
    java.lang.String getBaseURI();
    NodeList getChildNodes();
    java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1);
    Node getFirstChild();
    Node getLastChild();
    java.lang.String getNamespaceURI();
    Node getNextSibling();
    java.lang.String getNodeName();
    short getNodeType();
    java.lang.String getNodeValue();
    Document getOwnerDocument();
    Node getParentNode();
    java.lang.String getPrefix();
    Node getPreviousSibling();
    java.lang.String getTextContent();
    java.lang.Object getUserData(java.lang.String arg0);
    bool hasAttributes();
    bool hasChildNodes();
    Node insertBefore(Node arg0, Node arg1);
    bool isDefaultNamespace(java.lang.String arg0);
    bool isEqualNode(Node arg0);
    bool isSameNode(Node arg0);
    java.lang.String lookupNamespaceURI(java.lang.String arg0);
    java.lang.String lookupPrefix(java.lang.String arg0);
    Node replaceChild(Node arg0, Node arg1);
    void setPrefix(java.lang.String arg0);
    void setTextContent(java.lang.String arg0);
    java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2);
  }
}
