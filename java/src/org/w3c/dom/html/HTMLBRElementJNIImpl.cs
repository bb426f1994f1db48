/*
 * Exposes a Java org.w3c.dom.html.HTMLBRElement object to C# through JNI. Each instance method
 * other than the constructor forwards to the Java method of the same name on the wrapped reference
 * and wraps what comes back. The static constructor resolves the Java class once. It then looks up
 * a method handle for each forwarded method by name and JNI type descriptor, storing them in
 * static readonly fields that all instances share. Each instance method passes itself as the
 * receiver, plus its arguments, to one of those handles, choosing CallObject, CallVoid,
 * CallBoolean or CallShort by the Java return type. Object results come back inside new wrapper
 * instances such as java.lang.String, AttrJNIImpl or NodeJNIImpl, built around the returned
 * reference.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html{
/// <summary>
/// Implements the HTMLBRElement, HTMLElement, Element and Node interfaces purely by delegation; the
/// class declares no instance fields, so all its behaviour comes from the Java object behind the
/// reference given to the constructor.
/// </summary>
public sealed class HTMLBRElementJNIImpl : java.lang.Object, HTMLBRElement, HTMLElement, Element, Node {

	/// <summary>
	/// Wraps an existing Java reference, which the base java.lang.Object keeps; every forwarding
	/// method below passes this instance as the receiver. Nothing here checks that the referenced
	/// object is an HTMLBRElement; that is left to the caller.
	/// </summary>
	public HTMLBRElementJNIImpl(JObject other) : base(other) {}

	/// <summary>
	/// Class handle resolved once in the static constructor from the JNI internal name, which uses
	/// slashes instead of dots; shared by all instances and returned by the JClass property.
	/// </summary>
	private static readonly JClass clazz;//org/w3c/dom/html/HTMLBRElement
	/// <summary>
	/// Method handles, one per forwarded Java method; the number suffix follows the order of lookup
	/// in the static constructor, and each trailing comment holds the JNI descriptor passed to
	/// GetMethod. For example, ()Ljava/lang/String; means no arguments and a String result, and
	/// (Ljava/lang/String;)V means one String argument and no result.
	/// </summary>
	private static readonly JMethod getClear_mid0;//()Ljava/lang/String;
	private static readonly JMethod setClear_mid1;//(Ljava/lang/String;)V
	/// <summary>
	/// Handles mid2 to mid11 cover the id, className, title, lang and dir accessors; get and set of
	/// one property are separate handles with different descriptors.
	/// </summary>
	private static readonly JMethod getId_mid2;//()Ljava/lang/String;
	private static readonly JMethod getClassName_mid3;//()Ljava/lang/String;
	private static readonly JMethod setId_mid4;//(Ljava/lang/String;)V
	private static readonly JMethod getTitle_mid5;//()Ljava/lang/String;
	private static readonly JMethod setTitle_mid6;//(Ljava/lang/String;)V
	private static readonly JMethod setClassName_mid7;//(Ljava/lang/String;)V
	private static readonly JMethod setLang_mid8;//(Ljava/lang/String;)V
	private static readonly JMethod setDir_mid9;//(Ljava/lang/String;)V
	private static readonly JMethod getDir_mid10;//()Ljava/lang/String;
	private static readonly JMethod getLang_mid11;//()Ljava/lang/String;
	/// <summary>
	/// From mid12 on the handles cover the generic Element methods; the NS variants take an extra
	/// String argument for the namespace, which is why their descriptors have one more argument
	/// than the plain forms.
	/// </summary>
	private static readonly JMethod getAttribute_mid12;//(Ljava/lang/String;)Ljava/lang/String;
	private static readonly JMethod setAttribute_mid13;//(Ljava/lang/String;Ljava/lang/String;)V
	private static readonly JMethod removeAttribute_mid14;//(Ljava/lang/String;)V
	private static readonly JMethod getAttributeNS_mid15;//(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;
	private static readonly JMethod getAttributeNode_mid16;//(Ljava/lang/String;)Lorg/w3c/dom/Attr;
	private static readonly JMethod getAttributeNodeNS_mid17;//(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;
	private static readonly JMethod getElementsByTagName_mid18;//(Ljava/lang/String;)Lorg/w3c/dom/NodeList;
	private static readonly JMethod getElementsByTagNameNS_mid19;//(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;
	private static readonly JMethod getSchemaTypeInfo_mid20;//()Lorg/w3c/dom/TypeInfo;
	private static readonly JMethod getTagName_mid21;//()Ljava/lang/String;
	private static readonly JMethod hasAttribute_mid22;//(Ljava/lang/String;)Z
	private static readonly JMethod hasAttributeNS_mid23;//(Ljava/lang/String;Ljava/lang/String;)Z
	private static readonly JMethod removeAttributeNS_mid24;//(Ljava/lang/String;Ljava/lang/String;)V
	private static readonly JMethod removeAttributeNode_mid25;//(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;
	private static readonly JMethod setAttributeNS_mid26;//(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V
	private static readonly JMethod setAttributeNode_mid27;//(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;
	private static readonly JMethod setAttributeNodeNS_mid28;//(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;
	/// <summary>
	/// Z in these descriptors is a Java boolean, supplied from a C# bool by the setIdAttribute
	/// family of methods.
	/// </summary>
	private static readonly JMethod setIdAttribute_mid29;//(Ljava/lang/String;Z)V
	private static readonly JMethod setIdAttributeNS_mid30;//(Ljava/lang/String;Ljava/lang/String;Z)V
	private static readonly JMethod setIdAttributeNode_mid31;//(Lorg/w3c/dom/Attr;Z)V
	/// <summary>
	/// From mid32 on the handles cover Node methods; descriptors ending in S return a Java short,
	/// which is read with CallShort.
	/// </summary>
	private static readonly JMethod normalize_mid32;//()V
	private static readonly JMethod isSupported_mid33;//(Ljava/lang/String;Ljava/lang/String;)Z
	private static readonly JMethod getAttributes_mid34;//()Lorg/w3c/dom/NamedNodeMap;
	private static readonly JMethod removeChild_mid35;//(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;
	private static readonly JMethod getLocalName_mid36;//()Ljava/lang/String;
	private static readonly JMethod appendChild_mid37;//(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;
	private static readonly JMethod setNodeValue_mid38;//(Ljava/lang/String;)V
	private static readonly JMethod cloneNode_mid39;//(Z)Lorg/w3c/dom/Node;
	private static readonly JMethod compareDocumentPosition_mid40;//(Lorg/w3c/dom/Node;)S
	private static readonly JMethod getBaseURI_mid41;//()Ljava/lang/String;
	private static readonly JMethod getChildNodes_mid42;//()Lorg/w3c/dom/NodeList;
	private static readonly JMethod getFeature_mid43;//(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;
	private static readonly JMethod getFirstChild_mid44;//()Lorg/w3c/dom/Node;
	private static readonly JMethod getLastChild_mid45;//()Lorg/w3c/dom/Node;
	private static readonly JMethod getNamespaceURI_mid46;//()Ljava/lang/String;
	private static readonly JMethod getNextSibling_mid47;//()Lorg/w3c/dom/Node;
	private static readonly JMethod getNodeName_mid48;//()Ljava/lang/String;
	private static readonly JMethod getNodeType_mid49;//()S
	private static readonly JMethod getNodeValue_mid50;//()Ljava/lang/String;
	private static readonly JMethod getOwnerDocument_mid51;//()Lorg/w3c/dom/Document;
	private static readonly JMethod getParentNode_mid52;//()Lorg/w3c/dom/Node;
	private static readonly JMethod getPrefix_mid53;//()Ljava/lang/String;
	private static readonly JMethod getPreviousSibling_mid54;//()Lorg/w3c/dom/Node;
	private static readonly JMethod getTextContent_mid55;//()Ljava/lang/String;
	private static readonly JMethod getUserData_mid56;//(Ljava/lang/String;)Ljava/lang/Object;
	private static readonly JMethod hasAttributes_mid57;//()Z
	private static readonly JMethod hasChildNodes_mid58;//()Z
	private static readonly JMethod insertBefore_mid59;//(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;
	private static readonly JMethod isDefaultNamespace_mid60;//(Ljava/lang/String;)Z
	private static readonly JMethod isEqualNode_mid61;//(Lorg/w3c/dom/Node;)Z
	private static readonly JMethod isSameNode_mid62;//(Lorg/w3c/dom/Node;)Z
	private static readonly JMethod lookupNamespaceURI_mid63;//(Ljava/lang/String;)Ljava/lang/String;
	private static readonly JMethod lookupPrefix_mid64;//(Ljava/lang/String;)Ljava/lang/String;
	private static readonly JMethod replaceChild_mid65;//(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;
	private static readonly JMethod setPrefix_mid66;//(Ljava/lang/String;)V
	private static readonly JMethod setTextContent_mid67;//(Ljava/lang/String;)V
	private static readonly JMethod setUserData_mid68;//(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;

	/// <summary>
	/// Runs once, before the first instance is created or the JClass property is read, so every
	/// handle is ready before any forwarding method can run. Each lookup needs an exact name and
	/// descriptor; if ForName or GetMethod throws here, C# rethrows the failure as
	/// TypeInitializationException on every later access, leaving the whole type unusable.
	/// </summary>
	static HTMLBRElementJNIImpl(){
		// The class is looked up by the interface name, so the handles below are resolved on the
		// interface rather than on any concrete Java class.
		clazz = JClass.ForName("org/w3c/dom/html/HTMLBRElement");
		// Each descriptor here must agree with the field comment and with the Call method used in
		// the forwarding method: a String result is read with CallObject, a void one with
		// CallVoid. Keep the three in step when editing.
		getClear_mid0 = clazz.GetMethod("getClear", "()Ljava/lang/String;");
		setClear_mid1 = clazz.GetMethod("setClear", "(Ljava/lang/String;)V");
		getId_mid2 = clazz.GetMethod("getId", "()Ljava/lang/String;");
		getClassName_mid3 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
		setId_mid4 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
		getTitle_mid5 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
		setTitle_mid6 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
		setClassName_mid7 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
		setLang_mid8 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
		setDir_mid9 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
		getDir_mid10 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
		getLang_mid11 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
		getAttribute_mid12 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
		setAttribute_mid13 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
		removeAttribute_mid14 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
		getAttributeNS_mid15 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		getAttributeNode_mid16 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
		getAttributeNodeNS_mid17 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
		getElementsByTagName_mid18 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
		getElementsByTagNameNS_mid19 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
		getSchemaTypeInfo_mid20 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
		getTagName_mid21 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
		hasAttribute_mid22 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
		hasAttributeNS_mid23 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
		removeAttributeNS_mid24 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
		removeAttributeNode_mid25 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
		setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		setIdAttribute_mid29 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
		setIdAttributeNS_mid30 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
		setIdAttributeNode_mid31 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
		normalize_mid32 = clazz.GetMethod("normalize", "()V");
		isSupported_mid33 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
		getAttributes_mid34 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
		removeChild_mid35 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		getLocalName_mid36 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
		appendChild_mid37 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		setNodeValue_mid38 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
		cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
		compareDocumentPosition_mid40 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
		getBaseURI_mid41 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
		getChildNodes_mid42 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
		getFeature_mid43 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
		getFirstChild_mid44 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
		getLastChild_mid45 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
		getNamespaceURI_mid46 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
		getNextSibling_mid47 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
		getNodeName_mid48 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
		getNodeType_mid49 = clazz.GetMethod("getNodeType", "()S");
		getNodeValue_mid50 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
		getOwnerDocument_mid51 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
		getParentNode_mid52 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
		getPrefix_mid53 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
		getPreviousSibling_mid54 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
		getTextContent_mid55 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
		getUserData_mid56 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
		hasAttributes_mid57 = clazz.GetMethod("hasAttributes", "()Z");
		hasChildNodes_mid58 = clazz.GetMethod("hasChildNodes", "()Z");
		insertBefore_mid59 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		isDefaultNamespace_mid60 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
		isEqualNode_mid61 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
		isSameNode_mid62 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
		lookupNamespaceURI_mid63 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
		lookupPrefix_mid64 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
		replaceChild_mid65 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		setPrefix_mid66 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
		setTextContent_mid67 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
		setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
	}

	/// <summary>
	/// Exposes the cached class handle without needing an instance; reading it triggers the static
	/// constructor if that has not run yet.
	/// </summary>
	public static JClass JClass {
		get{
			return clazz;
		}
	}

	/// <summary>
	/// Pattern for String getters: CallObject returns the raw result, which is wrapped in a new
	/// java.lang.String. A fresh wrapper is made on each call, so two calls give two distinct C#
	/// objects even for the same Java string.
	/// </summary>
	public java.lang.String getClear(){
		java.lang.String __return = new java.lang.String(getClear_mid0.CallObject(this));
		return __return;
	}
	/// <summary>
	/// Pattern for setters: the argument wrapper is handed to CallVoid as it is, with this as the
	/// receiver; there is no return value to wrap.
	/// </summary>
	public void setClear(java.lang.String arg0){
		setClear_mid1.CallVoid(this, arg0);
	}
	public java.lang.String getId(){
		java.lang.String __return = new java.lang.String(getId_mid2.CallObject(this));
		return __return;
	}
	public java.lang.String getClassName(){
		java.lang.String __return = new java.lang.String(getClassName_mid3.CallObject(this));
		return __return;
	}
	public void setId(java.lang.String arg0){
		setId_mid4.CallVoid(this, arg0);
	}
	public java.lang.String getTitle(){
		java.lang.String __return = new java.lang.String(getTitle_mid5.CallObject(this));
		return __return;
	}
	public void setTitle(java.lang.String arg0){
		setTitle_mid6.CallVoid(this, arg0);
	}
	public void setClassName(java.lang.String arg0){
		setClassName_mid7.CallVoid(this, arg0);
	}
	public void setLang(java.lang.String arg0){
		setLang_mid8.CallVoid(this, arg0);
	}
	public void setDir(java.lang.String arg0){
		setDir_mid9.CallVoid(this, arg0);
	}
	public java.lang.String getDir(){
		java.lang.String __return = new java.lang.String(getDir_mid10.CallObject(this));
		return __return;
	}
	public java.lang.String getLang(){
		java.lang.String __return = new java.lang.String(getLang_mid11.CallObject(this));
		return __return;
	}
	public java.lang.String getAttribute(java.lang.String arg0){
		java.lang.String __return = new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
		return __return;
	}
	public void setAttribute(java.lang.String arg0, java.lang.String arg1){
		setAttribute_mid13.CallVoid(this, arg0, arg1);
	}
	public void removeAttribute(java.lang.String arg0){
		removeAttribute_mid14.CallVoid(this, arg0);
	}
	public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1){
		java.lang.String __return = new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
		return __return;
	}
	/// <summary>
	/// Attr results are wrapped in AttrJNIImpl and returned through the Attr interface type;
	/// NodeList, TypeInfo, NamedNodeMap and Document results below follow the same pattern with
	/// their own wrapper classes.
	/// </summary>
	public Attr getAttributeNode(java.lang.String arg0){
		AttrJNIImpl __return = new AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
		return __return;
	}
	public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1){
		AttrJNIImpl __return = new AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
		return __return;
	}
	/// <summary>
	/// The returned NodeList is wrapped once; reading its items goes through NodeListJNIImpl, not
	/// through this class.
	/// </summary>
	public NodeList getElementsByTagName(java.lang.String arg0){
		NodeListJNIImpl __return = new NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
		return __return;
	}
	public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1){
		NodeListJNIImpl __return = new NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
		return __return;
	}
	public TypeInfo getSchemaTypeInfo(){
		TypeInfoJNIImpl __return = new TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
		return __return;
	}
	public java.lang.String getTagName(){
		java.lang.String __return = new java.lang.String(getTagName_mid21.CallObject(this));
		return __return;
	}
	/// <summary>
	/// CallBoolean returns a C# bool directly, so boolean results need no wrapper object.
	/// </summary>
	public bool hasAttribute(java.lang.String arg0){
		bool __return = hasAttribute_mid22.CallBoolean(this, arg0);
		return __return;
	}
	public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1){
		bool __return = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
		return __return;
	}
	public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1){
		removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
	}
	/// <summary>
	/// The Attr argument is passed through as given. The removed attribute comes back as a new
	/// AttrJNIImpl around the Java result, a separate C# object from arg0 even if both refer to the
	/// same Java node.
	/// </summary>
	public Attr removeAttributeNode(Attr arg0){
		AttrJNIImpl __return = new AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
		return __return;
	}
	public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2){
		setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
	}
	public Attr setAttributeNode(Attr arg0){
		AttrJNIImpl __return = new AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
		return __return;
	}
	public Attr setAttributeNodeNS(Attr arg0){
		AttrJNIImpl __return = new AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
		return __return;
	}
	/// <summary>
	/// arg1 is a C# bool matched to the Z in the descriptor; setIdAttributeNS and
	/// setIdAttributeNode below follow the same pattern.
	/// </summary>
	public void setIdAttribute(java.lang.String arg0, bool arg1){
		setIdAttribute_mid29.CallVoid(this, arg0, arg1);
	}
	public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2){
		setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
	}
	public void setIdAttributeNode(Attr arg0, bool arg1){
		setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
	}
	public void normalize(){
		normalize_mid32.CallVoid(this);
	}
	public bool isSupported(java.lang.String arg0, java.lang.String arg1){
		bool __return = isSupported_mid33.CallBoolean(this, arg0, arg1);
		return __return;
	}
	public NamedNodeMap getAttributes(){
		NamedNodeMapJNIImpl __return = new NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
		return __return;
	}
	/// <summary>
	/// Node results, here and in appendChild, cloneNode, insertBefore, replaceChild and the
	/// sibling, child and parent getters, are wrapped in NodeJNIImpl. The C# type of the result is
	/// therefore NodeJNIImpl, whatever kind of node the Java side returned.
	/// </summary>
	public Node removeChild(Node arg0){
		NodeJNIImpl __return = new NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
		return __return;
	}
	public java.lang.String getLocalName(){
		java.lang.String __return = new java.lang.String(getLocalName_mid36.CallObject(this));
		return __return;
	}
	public Node appendChild(Node arg0){
		NodeJNIImpl __return = new NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
		return __return;
	}
	public void setNodeValue(java.lang.String arg0){
		setNodeValue_mid38.CallVoid(this, arg0);
	}
	/// <summary>
	/// arg0 selects a deep (true) or shallow (false) copy on the Java side; the copy is a new Java
	/// node, reached through a new NodeJNIImpl rather than through this class.
	/// </summary>
	public Node cloneNode(bool arg0){
		NodeJNIImpl __return = new NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
		return __return;
	}
	/// <summary>
	/// The Java short comes back through CallShort and is returned unchanged; per the DOM it is a
	/// bit mask of document-position flags.
	/// </summary>
	public short compareDocumentPosition(Node arg0){
		short __return = compareDocumentPosition_mid40.CallShort(this, arg0);
		return __return;
	}
	public java.lang.String getBaseURI(){
		java.lang.String __return = new java.lang.String(getBaseURI_mid41.CallObject(this));
		return __return;
	}
	public NodeList getChildNodes(){
		NodeListJNIImpl __return = new NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
		return __return;
	}
	/// <summary>
	/// Results typed Object in Java, here and in getUserData and setUserData, are wrapped as plain
	/// java.lang.Object, so the Java runtime class is not reflected in the C# type.
	/// </summary>
	public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1){
		java.lang.Object __return = new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
		return __return;
	}
	public Node getFirstChild(){
		NodeJNIImpl __return = new NodeJNIImpl(getFirstChild_mid44.CallObject(this));
		return __return;
	}
	public Node getLastChild(){
		NodeJNIImpl __return = new NodeJNIImpl(getLastChild_mid45.CallObject(this));
		return __return;
	}
	public java.lang.String getNamespaceURI(){
		java.lang.String __return = new java.lang.String(getNamespaceURI_mid46.CallObject(this));
		return __return;
	}
	public Node getNextSibling(){
		NodeJNIImpl __return = new NodeJNIImpl(getNextSibling_mid47.CallObject(this));
		return __return;
	}
	public java.lang.String getNodeName(){
		java.lang.String __return = new java.lang.String(getNodeName_mid48.CallObject(this));
		return __return;
	}
	/// <summary>
	/// Node type code as a Java short, returned without conversion or mapping to any C# enum.
	/// </summary>
	public short getNodeType(){
		short __return = getNodeType_mid49.CallShort(this);
		return __return;
	}
	public java.lang.String getNodeValue(){
		java.lang.String __return = new java.lang.String(getNodeValue_mid50.CallObject(this));
		return __return;
	}
	/// <summary>
	/// The owning document is wrapped in DocumentJNIImpl; this is the only method in the class that
	/// builds that wrapper.
	/// </summary>
	public Document getOwnerDocument(){
		DocumentJNIImpl __return = new DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
		return __return;
	}
	public Node getParentNode(){
		NodeJNIImpl __return = new NodeJNIImpl(getParentNode_mid52.CallObject(this));
		return __return;
	}
	public java.lang.String getPrefix(){
		java.lang.String __return = new java.lang.String(getPrefix_mid53.CallObject(this));
		return __return;
	}
	public Node getPreviousSibling(){
		NodeJNIImpl __return = new NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
		return __return;
	}
	public java.lang.String getTextContent(){
		java.lang.String __return = new java.lang.String(getTextContent_mid55.CallObject(this));
		return __return;
	}
	public java.lang.Object getUserData(java.lang.String arg0){
		java.lang.Object __return = new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
		return __return;
	}
	public bool hasAttributes(){
		bool __return = hasAttributes_mid57.CallBoolean(this);
		return __return;
	}
	public bool hasChildNodes(){
		bool __return = hasChildNodes_mid58.CallBoolean(this);
		return __return;
	}
	/// <summary>
	/// Argument order follows the Java method: arg0 is the node to insert and arg1 is the existing
	/// child it goes before.
	/// </summary>
	public Node insertBefore(Node arg0, Node arg1){
		NodeJNIImpl __return = new NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
		return __return;
	}
	public bool isDefaultNamespace(java.lang.String arg0){
		bool __return = isDefaultNamespace_mid60.CallBoolean(this, arg0);
		return __return;
	}
	public bool isEqualNode(Node arg0){
		bool __return = isEqualNode_mid61.CallBoolean(this, arg0);
		return __return;
	}
	public bool isSameNode(Node arg0){
		bool __return = isSameNode_mid62.CallBoolean(this, arg0);
		return __return;
	}
	public java.lang.String lookupNamespaceURI(java.lang.String arg0){
		java.lang.String __return = new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
		return __return;
	}
	public java.lang.String lookupPrefix(java.lang.String arg0){
		java.lang.String __return = new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
		return __return;
	}
	/// <summary>
	/// As in the DOM replaceChild signature, arg0 is the new child and arg1 the child being
	/// replaced; the returned node is wrapped in a new NodeJNIImpl.
	/// </summary>
	public Node replaceChild(Node arg0, Node arg1){
		NodeJNIImpl __return = new NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
		return __return;
	}
	public void setPrefix(java.lang.String arg0){
		setPrefix_mid66.CallVoid(this, arg0);
	}
	public void setTextContent(java.lang.String arg0){
		setTextContent_mid67.CallVoid(this, arg0);
	}
	/// <summary>
	/// Passes the key, the value and the handler straight to Java in that order; the previous value
	/// stored under the key comes back wrapped as a plain java.lang.Object.
	/// </summary>
	public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2){
		java.lang.Object __return = new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
		return __return;
	}
}//class HTMLBRElementJNIImpl
}//package
