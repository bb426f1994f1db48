/*
 * Declares the DOM attribute node: its name and value, whether it was written in markup, whether
 * it is an ID, the element that owns it and its schema type, followed by the general node methods,
 * so one public member on an implementing class satisfies both Attr and Node. In DOM an attribute
 * is not a child of its element, so getParentNode, getPreviousSibling and getNextSibling return
 * null for it, and getOwnerElement is the only link back.
 */
using System;
using Caffeine.Jni;
using CJ = Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.Attr; AttrJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Attr : global::org.w3c.dom.Node {
    java.lang.String getName();
    java.lang.String getValue();
    void setValue(java.lang.String arg0);
    bool getSpecified();
    /// <summary>
    /// True when the attribute is known to have ID type, for example after
    /// Element.setIdAttributeNode marks it, which is the attribute Document.getElementById matches
    /// on.
    /// </summary>
    bool isId();
    Element getOwnerElement();
    TypeInfo getSchemaTypeInfo();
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
