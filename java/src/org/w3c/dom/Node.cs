/*
 * The base DOM node contract that the other node interfaces here extend. Each member mirrors one
 * Java method, with Java types mapped to java.lang.String, java.lang.Object, bool, short and int.
 * The tree edits appendChild, insertBefore, removeChild and replaceChild each return a Node; for
 * removeChild and replaceChild this is the child taken out.
 */
using java.lang;
using Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.Node; NodeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Node {
    void normalize();
    bool isSupported(java.lang.String arg0, java.lang.String arg1);
    org.w3c.dom.NamedNodeMap getAttributes();
    org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0);
    java.lang.String getLocalName();
    org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0);
    void setNodeValue(java.lang.String arg0);
    org.w3c.dom.Node cloneNode(bool arg0);
    /// <summary>
    /// Returns a bitmask of where arg0 sits relative to this node; for a descendant the DOM sets
    /// CONTAINED_BY (16) and FOLLOWING (4), giving 20.
    /// </summary>
    short compareDocumentPosition(org.w3c.dom.Node arg0);
    java.lang.String getBaseURI();
    org.w3c.dom.NodeList getChildNodes();
    java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1);
    org.w3c.dom.Node getFirstChild();
    org.w3c.dom.Node getLastChild();
    java.lang.String getNamespaceURI();
    org.w3c.dom.Node getNextSibling();
    java.lang.String getNodeName();
    short getNodeType();
    java.lang.String getNodeValue();
    org.w3c.dom.Document getOwnerDocument();
    org.w3c.dom.Node getParentNode();
    java.lang.String getPrefix();
    org.w3c.dom.Node getPreviousSibling();
    java.lang.String getTextContent();
    java.lang.Object getUserData(java.lang.String arg0);
    bool hasAttributes();
    bool hasChildNodes();
    org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1);
    bool isDefaultNamespace(java.lang.String arg0);
    bool isEqualNode(Node arg0);
    bool isSameNode(Node arg0);
    java.lang.String lookupNamespaceURI(java.lang.String arg0);
    java.lang.String lookupPrefix(java.lang.String arg0);
    org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1);
    void setPrefix(java.lang.String arg0);
    void setTextContent(java.lang.String arg0);
    /// <summary>
    /// Stores arg1 under key arg0 and returns whatever was stored under that key before, or null.
    /// arg2 is the handler called when the node is cloned, imported, renamed, deleted or adopted.
    /// </summary>
    java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2);
  }
}
