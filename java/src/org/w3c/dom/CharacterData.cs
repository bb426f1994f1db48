/*
 * Declares the DOM base for nodes holding a run of text, such as comments: the data can be read
 * whole or in part and edited in place by offset, and the general node methods follow. Offsets
 * count 16-bit units from zero, and in DOM a negative offset, an offset past getLength, or a
 * negative count raises an INDEX_SIZE_ERR exception instead of being clipped.
 */
using Caffeine.Jni;

namespace org.w3c.dom {
  using java.lang;
  /// <summary>
  /// Java interface org.w3c.dom.CharacterData; CharacterDataJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CharacterData : global::org.w3c.dom.Node {
    int getLength();
    java.lang.String getData();
    void setData(java.lang.String arg0);
    void replaceData(int arg0, int arg1, java.lang.String arg2);
    void appendData(java.lang.String arg0);
    /// <summary>
    /// Removes arg1 units from offset arg0; on "abcdef", deleteData(1, 2) leaves "adef", and a
    /// count running past the end deletes through the end.
    /// </summary>
    void deleteData(int arg0, int arg1);
    /// <summary>
    /// Inserts arg1 before the unit at offset arg0, so insertData(getLength(), s) acts like
    /// appendData(s).
    /// </summary>
    void insertData(int arg0, java.lang.String arg1);
    java.lang.String substringData(int arg0, int arg1);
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
