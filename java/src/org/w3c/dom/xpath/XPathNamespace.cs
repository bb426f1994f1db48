/*
 * Declares the node type that DOM XPath uses for namespace nodes in results, each standing for one
 * namespace binding in scope on an element. It extends Node, restates Node's members, and adds
 * getOwnerElement for that element.
 */
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;

namespace org.w3c.dom.xpath {
  /// <summary>
  /// Java interface org.w3c.dom.xpath.XPathNamespace; XPathNamespaceJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XPathNamespace : global::org.w3c.dom.Node {
    Element getOwnerElement();
    void normalize();
    /// <summary>
    /// String and Object here are the java.lang types brought in by the using directive, since
    /// System is not imported.
    /// </summary>
    bool isSupported(String arg0, String arg1);
    NamedNodeMap getAttributes();
    Node removeChild(Node arg0);
    String getLocalName();
    Node appendChild(Node arg0);
    void setNodeValue(String arg0);
    Node cloneNode(bool arg0);
    short compareDocumentPosition(Node arg0);
    String getBaseURI();
    NodeList getChildNodes();
    Object getFeature(String arg0, String arg1);
    Node getFirstChild();
    Node getLastChild();
    String getNamespaceURI();
    Node getNextSibling();
    String getNodeName();
    /// <summary>
    /// For a namespace node this is the XPath namespace node type, not one of the core DOM node
    /// types.
    /// </summary>
    short getNodeType();
    String getNodeValue();
    Document getOwnerDocument();
    Node getParentNode();
    String getPrefix();
    Node getPreviousSibling();
    String getTextContent();
    Object getUserData(String arg0);
    bool hasAttributes();
    bool hasChildNodes();
    Node insertBefore(Node arg0, Node arg1);
    bool isDefaultNamespace(String arg0);
    bool isEqualNode(Node arg0);
    bool isSameNode(Node arg0);
    String lookupNamespaceURI(String arg0);
    String lookupPrefix(String arg0);
    Node replaceChild(Node arg0, Node arg1);
    void setPrefix(String arg0);
    void setTextContent(String arg0);
    Object setUserData(String arg0, Object arg1, UserDataHandler arg2);
  }
}
