/*
 * Forwards each DOM operation on an HTML head element to a wrapped Java object through JNI, so C#
 * code can use the org.w3c.dom interfaces while the Java side does the work. Every method takes
 * one method handle that the static constructor in the other part of this partial class resolved
 * from the Java HTMLHeadElement interface. It invokes that handle on this object, passes its
 * arguments straight through, and returns the result. Object results come back as new wrapper
 * instances (String, AttrJNIImpl, NodeJNIImpl, NodeListJNIImpl and so on) around the returned
 * reference. Boolean and short results are returned directly. This part keeps no instance state of
 * its own beyond what the base holds, so the methods can be called in any order.
 */
namespace org.w3c.dom.html {
  using System;

  public partial class HTMLHeadElementJNIImpl : global::java.lang.Object {
    /// <summary>
    /// The profile value lives on the Java object rather than in this wrapper, so each call goes
    /// across JNI and builds a new String wrapper around whatever reference the call returns.
    /// </summary>
    public global::java.lang.String getProfile() {
      global::java.lang.String __ret = new global::java.lang.String(getProfile_mid0.CallObject(this));
      return __ret;
    }

    /// <summary>
    /// Setters hand the argument to the void Java method and do no checking of their own; whatever
    /// the Java implementation accepts or rejects decides the outcome.
    /// </summary>
    public void setProfile(global::java.lang.String arg0) {
      setProfile_mid1.CallVoid(this, arg0);
    }

    /// <summary>
    /// getId, getClassName, getTitle, getDir and getLang use the same steps as getProfile: one
    /// cached handle, one CallObject and one new String wrapper per call.
    /// </summary>
    public global::java.lang.String getId() {
      global::java.lang.String __ret = new global::java.lang.String(getId_mid2.CallObject(this));
      return __ret;
    }

    public global::java.lang.String getClassName() {
      global::java.lang.String __ret = new global::java.lang.String(getClassName_mid3.CallObject(this));
      return __ret;
    }

    public void setId(global::java.lang.String arg0) {
      setId_mid4.CallVoid(this, arg0);
    }

    public global::java.lang.String getTitle() {
      global::java.lang.String __ret = new global::java.lang.String(getTitle_mid5.CallObject(this));
      return __ret;
    }

    public void setTitle(global::java.lang.String arg0) {
      setTitle_mid6.CallVoid(this, arg0);
    }

    public void setClassName(global::java.lang.String arg0) {
      setClassName_mid7.CallVoid(this, arg0);
    }

    public void setLang(global::java.lang.String arg0) {
      setLang_mid8.CallVoid(this, arg0);
    }

    public void setDir(global::java.lang.String arg0) {
      setDir_mid9.CallVoid(this, arg0);
    }

    public global::java.lang.String getDir() {
      global::java.lang.String __ret = new global::java.lang.String(getDir_mid10.CallObject(this));
      return __ret;
    }

    public global::java.lang.String getLang() {
      global::java.lang.String __ret = new global::java.lang.String(getLang_mid11.CallObject(this));
      return __ret;
    }

    /// <summary>
    /// arg0 is the attribute name. The value is read on the Java side on every call, so a change
    /// made through any other wrapper of the same Java object shows up here.
    /// </summary>
    public global::java.lang.String getAttribute(global::java.lang.String arg0) {
      global::java.lang.String __ret = new global::java.lang.String(getAttribute_mid12.CallObject(this, arg0));
      return __ret;
    }

    /// <summary>
    /// arg0 is the name and arg1 the value, in that order, matching the two-String void descriptor
    /// resolved for this handle.
    /// </summary>
    public void setAttribute(global::java.lang.String arg0, global::java.lang.String arg1) {
      setAttribute_mid13.CallVoid(this, arg0, arg1);
    }

    public void removeAttribute(global::java.lang.String arg0) {
      removeAttribute_mid14.CallVoid(this, arg0);
    }

    /// <summary>
    /// Namespace variants take the namespace URI as arg0 and the local name as arg1, in DOM
    /// argument order; swapping them looks up a different attribute.
    /// </summary>
    public global::java.lang.String getAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      global::java.lang.String __ret = new global::java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
      return __ret;
    }

    /// <summary>
    /// Attribute nodes come back as AttrJNIImpl wrappers but are typed only as the Attr interface,
    /// so callers see just the DOM surface.
    /// </summary>
    public global::org.w3c.dom.Attr getAttributeNode(global::java.lang.String arg0) {
      global::org.w3c.dom.AttrJNIImpl __ret = new global::org.w3c.dom.AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
      return __ret;
    }

    public global::org.w3c.dom.Attr getAttributeNodeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      global::org.w3c.dom.AttrJNIImpl __ret = new global::org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
      return __ret;
    }

    /// <summary>
    /// The returned list is wrapped as NodeListJNIImpl and typed as NodeList, so callers see only
    /// the DOM list interface.
    /// </summary>
    public global::org.w3c.dom.NodeList getElementsByTagName(global::java.lang.String arg0) {
      global::org.w3c.dom.NodeListJNIImpl __ret = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
      return __ret;
    }

    public global::org.w3c.dom.NodeList getElementsByTagNameNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      global::org.w3c.dom.NodeListJNIImpl __ret = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
      return __ret;
    }

    public global::org.w3c.dom.TypeInfo getSchemaTypeInfo() {
      global::org.w3c.dom.TypeInfoJNIImpl __ret = new global::org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
      return __ret;
    }

    public global::java.lang.String getTagName() {
      global::java.lang.String __ret = new global::java.lang.String(getTagName_mid21.CallObject(this));
      return __ret;
    }

    /// <summary>
    /// Boolean results come from CallBoolean and are returned as they are, with no wrapper
    /// allocation.
    /// </summary>
    public bool hasAttribute(global::java.lang.String arg0) {
      bool __ret = hasAttribute_mid22.CallBoolean(this, arg0);
      return __ret;
    }

    public bool hasAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      bool __ret = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
      return __ret;
    }

    public void removeAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
    }

    public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0) {
      global::org.w3c.dom.AttrJNIImpl __ret = new global::org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
      return __ret;
    }

    /// <summary>
    /// Takes the namespace URI, the qualified name and the value, in that order, as the
    /// three-String descriptor requires.
    /// </summary>
    public void setAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2) {
      setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Under DOM, the result is the attribute that arg0 replaced, wrapped anew in AttrJNIImpl.
    /// </summary>
    public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0) {
      global::org.w3c.dom.AttrJNIImpl __ret = new global::org.w3c.dom.AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
      return __ret;
    }

    public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0) {
      global::org.w3c.dom.AttrJNIImpl __ret = new global::org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
      return __ret;
    }

    /// <summary>
    /// arg1 is the DOM isId flag: true marks the named attribute as an ID attribute, and false
    /// clears that mark.
    /// </summary>
    public void setIdAttribute(global::java.lang.String arg0, bool arg1) {
      setIdAttribute_mid29.CallVoid(this, arg0, arg1);
    }

    public void setIdAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, bool arg2) {
      setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
    }

    public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1) {
      setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
    }

    public void normalize() {
      normalize_mid32.CallVoid(this);
    }

    public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1) {
      bool __ret = isSupported_mid33.CallBoolean(this, arg0, arg1);
      return __ret;
    }

    public global::org.w3c.dom.NamedNodeMap getAttributes() {
      global::org.w3c.dom.NamedNodeMapJNIImpl __ret = new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
      return __ret;
    }

    /// <summary>
    /// Child-node operations return NodeJNIImpl, a general Node wrapper, even when the Java node is
    /// an element, so the result here is typed only as Node.
    /// </summary>
    public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0) {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
      return __ret;
    }

    public global::java.lang.String getLocalName() {
      global::java.lang.String __ret = new global::java.lang.String(getLocalName_mid36.CallObject(this));
      return __ret;
    }

    public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0) {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
      return __ret;
    }

    public void setNodeValue(global::java.lang.String arg0) {
      setNodeValue_mid38.CallVoid(this, arg0);
    }

    /// <summary>
    /// arg0 chooses a deep clone that includes the subtree (true) or a shallow clone of just this
    /// element and its attributes (false), per DOM cloneNode.
    /// </summary>
    public global::org.w3c.dom.Node cloneNode(bool arg0) {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
      return __ret;
    }

    /// <summary>
    /// Returns the DOM position bitmask as a short. For example, a result of 4
    /// (DOCUMENT_POSITION_FOLLOWING) means arg0 comes after this node.
    /// </summary>
    public short compareDocumentPosition(global::org.w3c.dom.Node arg0) {
      short __ret = compareDocumentPosition_mid40.CallShort(this, arg0);
      return __ret;
    }

    public global::java.lang.String getBaseURI() {
      global::java.lang.String __ret = new global::java.lang.String(getBaseURI_mid41.CallObject(this));
      return __ret;
    }

    public global::org.w3c.dom.NodeList getChildNodes() {
      global::org.w3c.dom.NodeListJNIImpl __ret = new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
      return __ret;
    }

    /// <summary>
    /// Feature objects are wrapped as plain java.lang.Object, so the caller has to apply any more
    /// specific interface.
    /// </summary>
    public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1) {
      global::java.lang.Object __ret = new global::java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
      return __ret;
    }

    public global::org.w3c.dom.Node getFirstChild() {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid44.CallObject(this));
      return __ret;
    }

    public global::org.w3c.dom.Node getLastChild() {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid45.CallObject(this));
      return __ret;
    }

    public global::java.lang.String getNamespaceURI() {
      global::java.lang.String __ret = new global::java.lang.String(getNamespaceURI_mid46.CallObject(this));
      return __ret;
    }

    public global::org.w3c.dom.Node getNextSibling() {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid47.CallObject(this));
      return __ret;
    }

    public global::java.lang.String getNodeName() {
      global::java.lang.String __ret = new global::java.lang.String(getNodeName_mid48.CallObject(this));
      return __ret;
    }

    /// <summary>
    /// The node type is the raw DOM short code; for an element node it is 1 (ELEMENT_NODE).
    /// </summary>
    public short getNodeType() {
      short __ret = getNodeType_mid49.CallShort(this);
      return __ret;
    }

    public global::java.lang.String getNodeValue() {
      global::java.lang.String __ret = new global::java.lang.String(getNodeValue_mid50.CallObject(this));
      return __ret;
    }

    /// <summary>
    /// The owner document is wrapped as DocumentJNIImpl, which gives access to document-level
    /// operations on the same Java tree.
    /// </summary>
    public global::org.w3c.dom.Document getOwnerDocument() {
      global::org.w3c.dom.DocumentJNIImpl __ret = new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
      return __ret;
    }

    public global::org.w3c.dom.Node getParentNode() {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid52.CallObject(this));
      return __ret;
    }

    public global::java.lang.String getPrefix() {
      global::java.lang.String __ret = new global::java.lang.String(getPrefix_mid53.CallObject(this));
      return __ret;
    }

    public global::org.w3c.dom.Node getPreviousSibling() {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
      return __ret;
    }

    public global::java.lang.String getTextContent() {
      global::java.lang.String __ret = new global::java.lang.String(getTextContent_mid55.CallObject(this));
      return __ret;
    }

    /// <summary>
    /// User data is looked up by key arg0 and returned as a plain java.lang.Object wrapper.
    /// </summary>
    public global::java.lang.Object getUserData(global::java.lang.String arg0) {
      global::java.lang.Object __ret = new global::java.lang.Object(getUserData_mid56.CallObject(this, arg0));
      return __ret;
    }

    public bool hasAttributes() {
      bool __ret = hasAttributes_mid57.CallBoolean(this);
      return __ret;
    }

    public bool hasChildNodes() {
      bool __ret = hasChildNodes_mid58.CallBoolean(this);
      return __ret;
    }

    /// <summary>
    /// The new node comes first and the reference child second; the returned node is wrapped anew
    /// as NodeJNIImpl.
    /// </summary>
    public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1) {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
      return __ret;
    }

    public bool isDefaultNamespace(global::java.lang.String arg0) {
      bool __ret = isDefaultNamespace_mid60.CallBoolean(this, arg0);
      return __ret;
    }

    /// <summary>
    /// Tests structural equality per DOM (names, attributes and children match), unlike isSameNode,
    /// which tests identity.
    /// </summary>
    public bool isEqualNode(global::org.w3c.dom.Node arg0) {
      bool __ret = isEqualNode_mid61.CallBoolean(this, arg0);
      return __ret;
    }

    /// <summary>
    /// The identity test runs on the Java side. Every getter here builds a new wrapper, so two
    /// results are always different C# objects even for the same Java node; compare nodes with this
    /// method, not with reference equality.
    /// </summary>
    public bool isSameNode(global::org.w3c.dom.Node arg0) {
      bool __ret = isSameNode_mid62.CallBoolean(this, arg0);
      return __ret;
    }

    public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0) {
      global::java.lang.String __ret = new global::java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
      return __ret;
    }

    public global::java.lang.String lookupPrefix(global::java.lang.String arg0) {
      global::java.lang.String __ret = new global::java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
      return __ret;
    }

    /// <summary>
    /// arg0 is the new child and arg1 the child being replaced; the returned node wraps the
    /// replaced child, per DOM.
    /// </summary>
    public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1) {
      global::org.w3c.dom.NodeJNIImpl __ret = new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
      return __ret;
    }

    public void setPrefix(global::java.lang.String arg0) {
      setPrefix_mid66.CallVoid(this, arg0);
    }

    public void setTextContent(global::java.lang.String arg0) {
      setTextContent_mid67.CallVoid(this, arg0);
    }

    /// <summary>
    /// Stores arg1 under key arg0, with handler arg2, on the Java node. It returns the value
    /// previously stored under that key, wrapped as java.lang.Object.
    /// </summary>
    public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2) {
      global::java.lang.Object __ret = new global::java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
      return __ret;
    }
  }
}
