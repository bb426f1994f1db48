/*
 * The DOM Text node in three groups: four Text-specific methods, then the CharacterData methods
 * that edit the string by offset and count, then the repeated Node set. Offsets and counts are
 * Java int values counted in UTF-16 code units, which line up with C# char indexes.
 */
namespace org.w3c.dom {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface org.w3c.dom.Text; TextJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Text : global::org.w3c.dom.CharacterData {
    /// <summary>
    /// Returns this node's text joined with the logically adjacent Text siblings; for example, "ab"
    /// and "cd" side by side give "abcd".
    /// </summary>
    global::java.lang.String getWholeText();
    bool isElementContentWhitespace();
    /// <summary>
    /// Replaces the text of this node and its logically adjacent Text siblings with arg0 and
    /// returns the node that now holds it; it returns null when the result has no content.
    /// </summary>
    global::org.w3c.dom.Text replaceWholeText(global::java.lang.String arg0);
    /// <summary>
    /// Cuts this node at offset arg0, keeps the first part here and returns a new sibling holding
    /// the rest: splitting "hello" at 2 leaves "he" and returns "llo".
    /// </summary>
    global::org.w3c.dom.Text splitText(int arg0);
    int getLength();
    global::java.lang.String getData();
    void setData(global::java.lang.String arg0);
    /// <summary>
    /// Replaces arg1 units starting at arg0 with arg2; for "hello", replaceData(1, 3, "EY") removes
    /// "ell" and gives "hEYo".
    /// </summary>
    void replaceData(int arg0, int arg1, global::java.lang.String arg2);
    void appendData(global::java.lang.String arg0);
    void deleteData(int arg0, int arg1);
    void insertData(int arg0, global::java.lang.String arg1);
    /// <summary>
    /// Returns arg1 units starting at offset arg0; for "hello", substringData(1, 3) gives "ell".
    /// </summary>
    global::java.lang.String substringData(int arg0, int arg1);
    void normalize();
    bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.NamedNodeMap getAttributes();
    global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0);
    global::java.lang.String getLocalName();
    global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0);
    void setNodeValue(global::java.lang.String arg0);
    global::org.w3c.dom.Node cloneNode(bool arg0);
    short compareDocumentPosition(global::org.w3c.dom.Node arg0);
    global::java.lang.String getBaseURI();
    global::org.w3c.dom.NodeList getChildNodes();
    global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1);
    global::org.w3c.dom.Node getFirstChild();
    global::org.w3c.dom.Node getLastChild();
    global::java.lang.String getNamespaceURI();
    global::org.w3c.dom.Node getNextSibling();
    global::java.lang.String getNodeName();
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
    global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1);
    bool isDefaultNamespace(global::java.lang.String arg0);
    bool isEqualNode(global::org.w3c.dom.Node arg0);
    bool isSameNode(global::org.w3c.dom.Node arg0);
    global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0);
    global::java.lang.String lookupPrefix(global::java.lang.String arg0);
    global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1);
    void setPrefix(global::java.lang.String arg0);
    void setTextContent(global::java.lang.String arg0);
    global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2);
  }
}
