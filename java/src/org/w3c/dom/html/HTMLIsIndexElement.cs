/*
 * Declares the C# contract for a Java DOM isindex element: its prompt text and its owning form,
 * then the element and node operations. The alias p1 stands for java.lang, so p1::String names the
 * Java string proxy while the System import leaves plain String meaning System.String.
 */
using System;
using Caffeine.Jni;
using p1 = java.lang;

namespace org.w3c.dom.html {
  /// <summary>
  /// Java interface org.w3c.dom.html.HTMLIsIndexElement; HTMLIsIndexElementJNIImpl wraps objects that implement it.
  /// </summary>
  public interface HTMLIsIndexElement : global::org.w3c.dom.html.HTMLElement {
    /// <summary>
    /// The prompt is plain text shown beside the single-line input.
    /// </summary>
    p1::String getPrompt();
    /// <summary>
    /// Returns the form element that contains this control, or null when the control is not inside
    /// a form. There is no setter because the tree determines that relation.
    /// </summary>
    HTMLFormElement getForm();
    void setPrompt(p1::String arg0);
    p1::String getId();
    p1::String getClassName();
    void setId(p1::String arg0);
    p1::String getTitle();
    void setTitle(p1::String arg0);
    void setClassName(p1::String arg0);
    void setLang(p1::String arg0);
    void setDir(p1::String arg0);
    p1::String getDir();
    p1::String getLang();
    p1::String getAttribute(p1::String arg0);
    void setAttribute(p1::String arg0, p1::String arg1);
    void removeAttribute(p1::String arg0);
    p1::String getAttributeNS(p1::String arg0, p1::String arg1);
    Attr getAttributeNode(p1::String arg0);
    Attr getAttributeNodeNS(p1::String arg0, p1::String arg1);
    NodeList getElementsByTagName(p1::String arg0);
    NodeList getElementsByTagNameNS(p1::String arg0, p1::String arg1);
    TypeInfo getSchemaTypeInfo();
    p1::String getTagName();
    bool hasAttribute(p1::String arg0);
    bool hasAttributeNS(p1::String arg0, p1::String arg1);
    void removeAttributeNS(p1::String arg0, p1::String arg1);
    Attr removeAttributeNode(Attr arg0);
    void setAttributeNS(p1::String arg0, p1::String arg1, p1::String arg2);
    Attr setAttributeNode(Attr arg0);
    Attr setAttributeNodeNS(Attr arg0);
    void setIdAttribute(p1::String arg0, bool arg1);
    void setIdAttributeNS(p1::String arg0, p1::String arg1, bool arg2);
    void setIdAttributeNode(Attr arg0, bool arg1);
    void normalize();
    bool isSupported(p1::String arg0, p1::String arg1);
    NamedNodeMap getAttributes();
    Node removeChild(Node arg0);
    p1::String getLocalName();
    Node appendChild(Node arg0);
    void setNodeValue(p1::String arg0);
    /// <summary>
    /// A shallow clone, requested with false, copies the attributes but no children.
    /// </summary>
    Node cloneNode(bool arg0);
    short compareDocumentPosition(Node arg0);
    p1::String getBaseURI();
    NodeList getChildNodes();
    /// <summary>
    /// Returns an object that implements the named feature and version, or null if the feature is
    /// unsupported. isSupported answers the same question without returning an object.
    /// </summary>
    p1::Object getFeature(p1::String arg0, p1::String arg1);
    Node getFirstChild();
    Node getLastChild();
    p1::String getNamespaceURI();
    Node getNextSibling();
    p1::String getNodeName();
    short getNodeType();
    p1::String getNodeValue();
    Document getOwnerDocument();
    Node getParentNode();
    p1::String getPrefix();
    Node getPreviousSibling();
    p1::String getTextContent();
    p1::Object getUserData(p1::String arg0);
    bool hasAttributes();
    bool hasChildNodes();
    /// <summary>
    /// The new node comes first, then the reference node; a null reference node makes the call an
    /// append.
    /// </summary>
    Node insertBefore(Node arg0, Node arg1);
    bool isDefaultNamespace(p1::String arg0);
    bool isEqualNode(Node arg0);
    bool isSameNode(Node arg0);
    p1::String lookupNamespaceURI(p1::String arg0);
    p1::String lookupPrefix(p1::String arg0);
    Node replaceChild(Node arg0, Node arg1);
    void setPrefix(p1::String arg0);
    void setTextContent(p1::String arg0);
    p1::Object setUserData(p1::String arg0, p1::Object arg1, UserDataHandler arg2);
  }
}
