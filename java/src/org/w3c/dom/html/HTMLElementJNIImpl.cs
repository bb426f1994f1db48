/*
 * Lets .NET code drive a Java HTML element object through JNI by exposing it as the C#
 * HTMLElement, Element and Node interfaces. A static constructor resolves the Java interface
 * org/w3c/dom/html/HTMLElement once and caches one method handle per forwarded operation, each
 * looked up by name and JNI type signature. An instance holds a reference to one Java object,
 * which it receives in its constructor. Every public method forwards to the matching cached
 * handle, with that object as the receiver and the caller's arguments in their given order. Object
 * results come back as raw references and are wrapped in a new C# wrapper on each call, while
 * boolean and short results are returned as they are.
 */
using System;
using java.lang;
using Caffeine.Jni;

namespace org.w3c.dom.html {
	/// <summary>
	/// Sealed wrapper that implements the HTML element interface together with the Element and Node
	/// interfaces, so one instance can be passed wherever any of the three is expected; each call
	/// uses this instance as the Java receiver.
	/// </summary>
	public sealed class HTMLElementJNIImpl
		: java.lang.Object
		, global::org.w3c.dom.html.HTMLElement
		, global::org.w3c.dom.Element
		, global::org.w3c.dom.Node
	{
		/// <summary>
		/// Java class handle for the HTMLElement interface. It is set once in the static
		/// constructor, every method handle below is looked up from it, and the JClass property
		/// exposes it.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		/// <summary>
		/// There is one cached method handle per forwarded method, named after the Java method plus
		/// a running index that follows the lookup order in the static constructor. They are static
		/// readonly, so only that constructor can assign them.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getId_mid0;
		private static readonly Caffeine.Jni.JMethod getClassName_mid1;
		private static readonly Caffeine.Jni.JMethod setId_mid2;
		private static readonly Caffeine.Jni.JMethod getTitle_mid3;
		private static readonly Caffeine.Jni.JMethod setTitle_mid4;
		private static readonly Caffeine.Jni.JMethod setClassName_mid5;
		private static readonly Caffeine.Jni.JMethod setLang_mid6;
		private static readonly Caffeine.Jni.JMethod setDir_mid7;
		private static readonly Caffeine.Jni.JMethod getDir_mid8;
		private static readonly Caffeine.Jni.JMethod getLang_mid9;
		private static readonly Caffeine.Jni.JMethod getAttribute_mid10;
		private static readonly Caffeine.Jni.JMethod setAttribute_mid11;
		private static readonly Caffeine.Jni.JMethod removeAttribute_mid12;
		private static readonly Caffeine.Jni.JMethod getAttributeNS_mid13;
		private static readonly Caffeine.Jni.JMethod getAttributeNode_mid14;
		private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid15;
		private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid16;
		private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid17;
		private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid18;
		private static readonly Caffeine.Jni.JMethod getTagName_mid19;
		private static readonly Caffeine.Jni.JMethod hasAttribute_mid20;
		private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid21;
		private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid22;
		private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid23;
		private static readonly Caffeine.Jni.JMethod setAttributeNS_mid24;
		private static readonly Caffeine.Jni.JMethod setAttributeNode_mid25;
		private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid26;
		private static readonly Caffeine.Jni.JMethod setIdAttribute_mid27;
		private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid28;
		private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid29;
		private static readonly Caffeine.Jni.JMethod normalize_mid30;
		private static readonly Caffeine.Jni.JMethod isSupported_mid31;
		private static readonly Caffeine.Jni.JMethod getAttributes_mid32;
		private static readonly Caffeine.Jni.JMethod removeChild_mid33;
		private static readonly Caffeine.Jni.JMethod getLocalName_mid34;
		private static readonly Caffeine.Jni.JMethod appendChild_mid35;
		private static readonly Caffeine.Jni.JMethod setNodeValue_mid36;
		private static readonly Caffeine.Jni.JMethod cloneNode_mid37;
		private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid38;
		private static readonly Caffeine.Jni.JMethod getBaseURI_mid39;
		private static readonly Caffeine.Jni.JMethod getChildNodes_mid40;
		private static readonly Caffeine.Jni.JMethod getFeature_mid41;
		private static readonly Caffeine.Jni.JMethod getFirstChild_mid42;
		private static readonly Caffeine.Jni.JMethod getLastChild_mid43;
		private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid44;
		private static readonly Caffeine.Jni.JMethod getNextSibling_mid45;
		private static readonly Caffeine.Jni.JMethod getNodeName_mid46;
		private static readonly Caffeine.Jni.JMethod getNodeType_mid47;
		private static readonly Caffeine.Jni.JMethod getNodeValue_mid48;
		private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid49;
		private static readonly Caffeine.Jni.JMethod getParentNode_mid50;
		private static readonly Caffeine.Jni.JMethod getPrefix_mid51;
		private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid52;
		private static readonly Caffeine.Jni.JMethod getTextContent_mid53;
		private static readonly Caffeine.Jni.JMethod getUserData_mid54;
		private static readonly Caffeine.Jni.JMethod hasAttributes_mid55;
		private static readonly Caffeine.Jni.JMethod hasChildNodes_mid56;
		private static readonly Caffeine.Jni.JMethod insertBefore_mid57;
		private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid58;
		private static readonly Caffeine.Jni.JMethod isEqualNode_mid59;
		private static readonly Caffeine.Jni.JMethod isSameNode_mid60;
		private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid61;
		private static readonly Caffeine.Jni.JMethod lookupPrefix_mid62;
		private static readonly Caffeine.Jni.JMethod replaceChild_mid63;
		private static readonly Caffeine.Jni.JMethod setPrefix_mid64;
		private static readonly Caffeine.Jni.JMethod setTextContent_mid65;
		private static readonly Caffeine.Jni.JMethod setUserData_mid66;
		/// <summary>
		/// Runs once, before the first instance is built or any static member is used, so the
		/// lookups by name happen once rather than on every call. clazz must be assigned first
		/// because each GetMethod call below is made on it.
		/// </summary>
		static HTMLElementJNIImpl() {
			// The class name uses the slash-separated internal form that JNI expects, not the
			// dotted Java form.
			clazz = JClass.ForName("org/w3c/dom/html/HTMLElement");
			// The second argument is the JNI type descriptor: parameter types go inside the
			// parentheses and the return type follows. () means no parameters and
			// Ljava/lang/String; means a String result, so this matches a getter that takes no
			// arguments and returns a String.
			getId_mid0 = clazz.GetMethod("getId", "()Ljava/lang/String;");
			getClassName_mid1 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
			// (Ljava/lang/String;)V reads as one String parameter and a void result (V), which is
			// why setId later goes through CallVoid.
			setId_mid2 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
			getTitle_mid3 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
			setTitle_mid4 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
			setClassName_mid5 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
			setLang_mid6 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
			setDir_mid7 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
			getDir_mid8 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
			getLang_mid9 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
			getAttribute_mid10 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid11 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid12 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid13 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getAttributeNode_mid14 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid15 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid16 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid17 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid18 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid19 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			// The Call variant used for each handle matches the return letter in its descriptor: V
			// pairs with CallVoid, Z (boolean, as here) with CallBoolean, S with CallShort, and
			// object types with CallObject.
			hasAttribute_mid20 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid21 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid22 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid23 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// This descriptor has three String parameters in a row, and setAttributeNS passes its
			// three arguments in that same order.
			setAttributeNS_mid24 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid25 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid26 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// A Z inside the parentheses is a boolean parameter, and it lines up with the C# bool
			// argument of setIdAttribute.
			setIdAttribute_mid27 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid28 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid29 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid30 = clazz.GetMethod("normalize", "()V");
			isSupported_mid31 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid32 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid33 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid34 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid35 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid36 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			// (Z)Lorg/w3c/dom/Node; describes a method that takes only a boolean and returns a
			// Node.
			cloneNode_mid37 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// S is the JNI letter for a Java short, which matches the C# short returned by
			// compareDocumentPosition; getNodeType uses the same letter.
			compareDocumentPosition_mid38 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid39 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid40 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			// getFeature and both user-data methods return Ljava/lang/Object;, so their results
			// can only be wrapped as a plain java.lang.Object.
			getFeature_mid41 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid42 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid43 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid44 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid45 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid46 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid47 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid48 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid49 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid50 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid51 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid52 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid53 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid54 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid55 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid56 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid57 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid58 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid59 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid60 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid61 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid62 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid63 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid64 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid65 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// This is the longest descriptor: a String, an Object and a UserDataHandler go in, and
			// an Object comes out.
			setUserData_mid66 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		/// <summary>
		/// Wraps an existing Java object reference. The constructor only passes it to the base, so
		/// whatever reference is given becomes the receiver of every later call on this instance.
		/// </summary>
		public HTMLElementJNIImpl(JObject other) : base(other) {}

		/// <summary>
		/// Gives callers the cached class handle without a second lookup by name.
		/// </summary>
		public static JClass JClass {
			get { return clazz; }
		}
		/// <summary>
		/// This shows the pattern every String getter follows: CallObject returns a raw reference,
		/// which is wrapped in a new java.lang.String. Because a fresh wrapper is built on each
		/// call, two calls give distinct C# objects even when Java returns the same string.
		/// </summary>
		public /* java.lang.String */ global::java.lang.String getId() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getId_mid0.CallObject(this));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getClassName() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getClassName_mid1.CallObject(this));
			return res;
		}
		/// <summary>
		/// Setters return nothing, so they go through CallVoid with this as the receiver, followed
		/// by the single argument.
		/// </summary>
		public void setId(java.lang.String arg0) {
			setId_mid2.CallVoid(this, arg0);
		}
		public /* java.lang.String */ global::java.lang.String getTitle() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getTitle_mid3.CallObject(this));
			return res;
		}
		public void setTitle(java.lang.String arg0) {
			setTitle_mid4.CallVoid(this, arg0);
		}
		public void setClassName(java.lang.String arg0) {
			setClassName_mid5.CallVoid(this, arg0);
		}
		public void setLang(java.lang.String arg0) {
			setLang_mid6.CallVoid(this, arg0);
		}
		public void setDir(java.lang.String arg0) {
			setDir_mid7.CallVoid(this, arg0);
		}
		public /* java.lang.String */ global::java.lang.String getDir() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getDir_mid8.CallObject(this));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getLang() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getLang_mid9.CallObject(this));
			return res;
		}
		/// <summary>
		/// Getters that take arguments pass them after the receiver in declaration order. Here arg0
		/// fills the single String parameter of the descriptor.
		/// </summary>
		public /* java.lang.String */ global::java.lang.String getAttribute(java.lang.String arg0) {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getAttribute_mid10.CallObject(this, arg0));
			return res;
		}
		/// <summary>
		/// Two-argument calls pass arg0 and then arg1, in the order the descriptor lists its
		/// parameters. Swapping them here would swap the arguments Java receives.
		/// </summary>
		public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
			setAttribute_mid11.CallVoid(this, arg0, arg1);
		}
		public void removeAttribute(java.lang.String arg0) {
			removeAttribute_mid12.CallVoid(this, arg0);
		}
		public /* java.lang.String */ global::java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getAttributeNS_mid13.CallObject(this, arg0, arg1));
			return res;
		}
		/// <summary>
		/// The declared return type is an interface, which cannot be instantiated, so Attr results
		/// are wrapped in the concrete AttrJNIImpl type.
		/// </summary>
		public /* org.w3c.dom.Attr */ global::org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
			org.w3c.dom.Attr res = new /* org.w3c.dom.Attr */ global::org.w3c.dom.AttrJNIImpl(
				getAttributeNode_mid14.CallObject(this, arg0));
			return res;
		}
		public /* org.w3c.dom.Attr */ global::org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
			org.w3c.dom.Attr res = new /* org.w3c.dom.Attr */ global::org.w3c.dom.AttrJNIImpl(
				getAttributeNodeNS_mid15.CallObject(this, arg0, arg1));
			return res;
		}
		/// <summary>
		/// NodeList results are wrapped as NodeListJNIImpl, with a new wrapper built around the
		/// reference returned by each call.
		/// </summary>
		public /* org.w3c.dom.NodeList */ global::org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
			org.w3c.dom.NodeList res = new /* org.w3c.dom.NodeList */ global::org.w3c.dom.NodeListJNIImpl(
				getElementsByTagName_mid16.CallObject(this, arg0));
			return res;
		}
		public /* org.w3c.dom.NodeList */ global::org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
			org.w3c.dom.NodeList res = new /* org.w3c.dom.NodeList */ global::org.w3c.dom.NodeListJNIImpl(
				getElementsByTagNameNS_mid17.CallObject(this, arg0, arg1));
			return res;
		}
		/// <summary>
		/// TypeInfo results use the TypeInfoJNIImpl wrapper in the same way.
		/// </summary>
		public /* org.w3c.dom.TypeInfo */ global::org.w3c.dom.TypeInfo getSchemaTypeInfo() {
			org.w3c.dom.TypeInfo res = new /* org.w3c.dom.TypeInfo */ global::org.w3c.dom.TypeInfoJNIImpl(
				getSchemaTypeInfo_mid18.CallObject(this));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getTagName() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getTagName_mid19.CallObject(this));
			return res;
		}
		/// <summary>
		/// Boolean results need no wrapping, because CallBoolean yields a C# bool directly.
		/// </summary>
		public bool hasAttribute(java.lang.String arg0) {
			bool res = hasAttribute_mid20.CallBoolean(this, arg0);
			return res;
		}
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			bool res = hasAttributeNS_mid21.CallBoolean(this, arg0, arg1);
			return res;
		}
		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			removeAttributeNS_mid22.CallVoid(this, arg0, arg1);
		}
		/// <summary>
		/// The Attr argument is passed as it is, and the Attr result is wrapped anew. The returned
		/// object is therefore a different C# instance from arg0, even if Java hands back the same
		/// node.
		/// </summary>
		public /* org.w3c.dom.Attr */ global::org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
			org.w3c.dom.Attr res = new /* org.w3c.dom.Attr */ global::org.w3c.dom.AttrJNIImpl(
				removeAttributeNode_mid23.CallObject(this, arg0));
			return res;
		}
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
			setAttributeNS_mid24.CallVoid(this, arg0, arg1, arg2);
		}
		public /* org.w3c.dom.Attr */ global::org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
			org.w3c.dom.Attr res = new /* org.w3c.dom.Attr */ global::org.w3c.dom.AttrJNIImpl(
				setAttributeNode_mid25.CallObject(this, arg0));
			return res;
		}
		public /* org.w3c.dom.Attr */ global::org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
			org.w3c.dom.Attr res = new /* org.w3c.dom.Attr */ global::org.w3c.dom.AttrJNIImpl(
				setAttributeNodeNS_mid26.CallObject(this, arg0));
			return res;
		}
		/// <summary>
		/// The bool argument lines up with the trailing Z in this method's descriptor.
		/// </summary>
		public void setIdAttribute(java.lang.String arg0, bool arg1) {
			setIdAttribute_mid27.CallVoid(this, arg0, arg1);
		}
		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
			setIdAttributeNS_mid28.CallVoid(this, arg0, arg1, arg2);
		}
		public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) {
			setIdAttributeNode_mid29.CallVoid(this, arg0, arg1);
		}
		/// <summary>
		/// Methods with no arguments and no result pass only the receiver.
		/// </summary>
		public void normalize() {
			normalize_mid30.CallVoid(this);
		}
		public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
			bool res = isSupported_mid31.CallBoolean(this, arg0, arg1);
			return res;
		}
		/// <summary>
		/// The attribute map comes back wrapped as NamedNodeMapJNIImpl.
		/// </summary>
		public /* org.w3c.dom.NamedNodeMap */ global::org.w3c.dom.NamedNodeMap getAttributes() {
			org.w3c.dom.NamedNodeMap res = new /* org.w3c.dom.NamedNodeMap */ global::org.w3c.dom.NamedNodeMapJNIImpl(
				getAttributes_mid32.CallObject(this));
			return res;
		}
		/// <summary>
		/// Here and in every other method that returns a Node, the result is wrapped as NodeJNIImpl
		/// whatever the concrete Java node type is. The C# result is that general wrapper, not an
		/// element wrapper.
		/// </summary>
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				removeChild_mid33.CallObject(this, arg0));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getLocalName() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getLocalName_mid34.CallObject(this));
			return res;
		}
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				appendChild_mid35.CallObject(this, arg0));
			return res;
		}
		public void setNodeValue(java.lang.String arg0) {
			setNodeValue_mid36.CallVoid(this, arg0);
		}
		/// <summary>
		/// arg0 becomes the single boolean parameter of the (Z) descriptor.
		/// </summary>
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node cloneNode(bool arg0) {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				cloneNode_mid37.CallObject(this, arg0));
			return res;
		}
		/// <summary>
		/// The short is returned exactly as Java produced it, with no conversion.
		/// </summary>
		public short compareDocumentPosition(org.w3c.dom.Node arg0) {
			short res = compareDocumentPosition_mid38.CallShort(this, arg0);
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getBaseURI() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getBaseURI_mid39.CallObject(this));
			return res;
		}
		public /* org.w3c.dom.NodeList */ global::org.w3c.dom.NodeList getChildNodes() {
			org.w3c.dom.NodeList res = new /* org.w3c.dom.NodeList */ global::org.w3c.dom.NodeListJNIImpl(
				getChildNodes_mid40.CallObject(this));
			return res;
		}
		/// <summary>
		/// The result is wrapped as a plain java.lang.Object, so the code recovers no type beyond
		/// that from the Java object.
		/// </summary>
		public /* java.lang.Object */ global::java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
			java.lang.Object res = new /* java.lang.Object */ global::java.lang.Object(
				getFeature_mid41.CallObject(this, arg0, arg1));
			return res;
		}
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node getFirstChild() {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				getFirstChild_mid42.CallObject(this));
			return res;
		}
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node getLastChild() {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				getLastChild_mid43.CallObject(this));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getNamespaceURI() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getNamespaceURI_mid44.CallObject(this));
			return res;
		}
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node getNextSibling() {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				getNextSibling_mid45.CallObject(this));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getNodeName() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getNodeName_mid46.CallObject(this));
			return res;
		}
		/// <summary>
		/// The node type comes back through CallShort, the same route compareDocumentPosition uses.
		/// </summary>
		public short getNodeType() {
			short res = getNodeType_mid47.CallShort(this);
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getNodeValue() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getNodeValue_mid48.CallObject(this));
			return res;
		}
		/// <summary>
		/// The owner document is wrapped as DocumentJNIImpl.
		/// </summary>
		public /* org.w3c.dom.Document */ global::org.w3c.dom.Document getOwnerDocument() {
			org.w3c.dom.Document res = new /* org.w3c.dom.Document */ global::org.w3c.dom.DocumentJNIImpl(
				getOwnerDocument_mid49.CallObject(this));
			return res;
		}
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node getParentNode() {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				getParentNode_mid50.CallObject(this));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getPrefix() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getPrefix_mid51.CallObject(this));
			return res;
		}
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node getPreviousSibling() {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				getPreviousSibling_mid52.CallObject(this));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String getTextContent() {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				getTextContent_mid53.CallObject(this));
			return res;
		}
		/// <summary>
		/// As with getFeature, the stored value comes back only as a java.lang.Object wrapper.
		/// </summary>
		public /* java.lang.Object */ global::java.lang.Object getUserData(java.lang.String arg0) {
			java.lang.Object res = new /* java.lang.Object */ global::java.lang.Object(
				getUserData_mid54.CallObject(this, arg0));
			return res;
		}
		public bool hasAttributes() {
			bool res = hasAttributes_mid55.CallBoolean(this);
			return res;
		}
		public bool hasChildNodes() {
			bool res = hasChildNodes_mid56.CallBoolean(this);
			return res;
		}
		/// <summary>
		/// Both node arguments are forwarded with arg0 first, matching the two Node parameters of
		/// the descriptor.
		/// </summary>
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				insertBefore_mid57.CallObject(this, arg0, arg1));
			return res;
		}
		public bool isDefaultNamespace(java.lang.String arg0) {
			bool res = isDefaultNamespace_mid58.CallBoolean(this, arg0);
			return res;
		}
		public bool isEqualNode(org.w3c.dom.Node arg0) {
			bool res = isEqualNode_mid59.CallBoolean(this, arg0);
			return res;
		}
		public bool isSameNode(org.w3c.dom.Node arg0) {
			bool res = isSameNode_mid60.CallBoolean(this, arg0);
			return res;
		}
		public /* java.lang.String */ global::java.lang.String lookupNamespaceURI(java.lang.String arg0) {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				lookupNamespaceURI_mid61.CallObject(this, arg0));
			return res;
		}
		public /* java.lang.String */ global::java.lang.String lookupPrefix(java.lang.String arg0) {
			java.lang.String res = new /* java.lang.String */ global::java.lang.String(
				lookupPrefix_mid62.CallObject(this, arg0));
			return res;
		}
		/// <summary>
		/// This has the same two-Node shape as insertBefore, and the argument order carries over to
		/// Java unchanged.
		/// </summary>
		public /* org.w3c.dom.Node */ global::org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
			org.w3c.dom.Node res = new /* org.w3c.dom.Node */ global::org.w3c.dom.NodeJNIImpl(
				replaceChild_mid63.CallObject(this, arg0, arg1));
			return res;
		}
		public void setPrefix(java.lang.String arg0) {
			setPrefix_mid64.CallVoid(this, arg0);
		}
		public void setTextContent(java.lang.String arg0) {
			setTextContent_mid65.CallVoid(this, arg0);
		}
		/// <summary>
		/// All three arguments are forwarded in order, and the returned Object reference is wrapped
		/// as java.lang.Object.
		/// </summary>
		public /* java.lang.Object */ global::java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
			java.lang.Object res = new /* java.lang.Object */ global::java.lang.Object(
				setUserData_mid66.CallObject(this, arg0, arg1, arg2));
			return res;
		}
	}
}
