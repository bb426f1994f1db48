/*
 * The DOM Notation node, whose only own members are getPublicId and getSystemId; the rest repeat
 * Node members. They appear in a different order from Node, which does not matter for implementing
 * a C# interface. Names are written with global:: so java.lang.String resolves the same way
 * wherever this namespace is opened.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.Notation; NotationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Notation : global::org.w3c.dom.Node {
    /// <summary>
    /// Either identifier may be null when the notation declaration leaves it out.
    /// </summary>
    global::java.lang.String getPublicId();
    global::java.lang.String getSystemId();
    NamedNodeMap getAttributes();
    bool hasAttributes();
    bool hasChildNodes();
    /// <summary>
    /// In the DOM a Notation has no children, so these four tree edits raise a DOMException on the
    /// Java side and do not change the tree.
    /// </summary>
    Node removeChild(Node arg0);
    Node appendChild(Node arg0);
    Node insertBefore(Node arg0, Node arg1);
    Node replaceChild(Node arg0, Node arg1);
    short compareDocumentPosition(Node arg0);
    NodeList getChildNodes();
    Node getFirstChild();
    Node getLastChild();
    Node getNextSibling();
    Node getPreviousSibling();
    Node getParentNode();
    global::java.lang.String getNodeName();
    short getNodeType();
    Document getOwnerDocument();
    global::java.lang.String getBaseURI();
    Node cloneNode(bool arg0);
    void normalize();
    global::java.lang.String getLocalName();
    global::java.lang.String getNodeValue();
    void setNodeValue(global::java.lang.String arg0);
    bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1);
    global::java.lang.String getNamespaceURI();
    global::java.lang.String getPrefix();
    void setPrefix(global::java.lang.String arg0);
    global::java.lang.String getTextContent();
    void setTextContent(global::java.lang.String arg0);
    bool isSameNode(Node arg0);
    global::java.lang.String lookupPrefix(global::java.lang.String arg0);
    bool isDefaultNamespace(global::java.lang.String arg0);
    global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0);
    bool isEqualNode(Node arg0);
    global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1);
    global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, UserDataHandler arg2);
    global::java.lang.Object getUserData(global::java.lang.String arg0);
  }
}
