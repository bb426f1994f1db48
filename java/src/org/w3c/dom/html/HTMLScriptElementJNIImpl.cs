/*
 * Lets .NET code use a Java HTMLScriptElement object through JNI, behind the HTMLScriptElement
 * interface. The static constructor resolves the Java type once and stores one method handle per
 * wrapped method, each found by its name and JNI type descriptor. Every instance method then
 * invokes its stored handle, with this wrapper as the receiver and its own arguments passed in
 * order. Object results are wrapped again on the way back (strings in java.lang.String, attributes
 * in AttrJNIImpl, nodes in NodeJNIImpl and so on), while boolean and short results come back as
 * .NET values. An instance holds nothing beyond the Java object given to the base class, so what
 * each call does to the element is decided on the Java side.
 */
namespace org.w3c.dom.html {

	using Caffeine.Jni;
	using java.lang;


	/// <summary>
	/// Sealed, so the members below are the whole .NET surface of the wrapper. Wrapping one more
	/// Java method takes three matching pieces: a handle field, a GetMethod lookup in the static
	/// constructor with the exact descriptor, and a wrapper method that uses the Call variant for
	/// the descriptor's return type.
	/// </summary>
	public sealed class HTMLScriptElementJNIImpl : java.lang.Object, HTMLScriptElement {

		/// <summary>
		/// Resolved Java type, shared by every instance and returned by the JClass property. Every
		/// handle below is looked up on this type.
		/// </summary>
		private static readonly JClass clazz;
		/// <summary>
		/// One handle per wrapped Java method, named after that method plus an index. Each handle
		/// is read by exactly one wrapper method below and assigned once, in the static
		/// constructor.
		/// </summary>
		private static readonly JMethod getType_mid0;
		private static readonly JMethod setType_mid1;
		private static readonly JMethod getText_mid2;
		private static readonly JMethod setText_mid3;
		private static readonly JMethod getEvent_mid4;
		private static readonly JMethod getCharset_mid5;
		private static readonly JMethod setCharset_mid6;
		private static readonly JMethod getSrc_mid7;
		private static readonly JMethod setSrc_mid8;
		private static readonly JMethod getHtmlFor_mid9;
		private static readonly JMethod setHtmlFor_mid10;
		private static readonly JMethod getDefer_mid11;
		private static readonly JMethod setDefer_mid12;
		private static readonly JMethod setEvent_mid13;
		private static readonly JMethod getId_mid14;
		private static readonly JMethod getClassName_mid15;
		private static readonly JMethod setId_mid16;
		private static readonly JMethod getTitle_mid17;
		private static readonly JMethod setTitle_mid18;
		private static readonly JMethod setClassName_mid19;
		private static readonly JMethod setLang_mid20;
		private static readonly JMethod setDir_mid21;
		private static readonly JMethod getDir_mid22;
		private static readonly JMethod getLang_mid23;
		private static readonly JMethod getAttribute_mid24;
		private static readonly JMethod setAttribute_mid25;
		private static readonly JMethod removeAttribute_mid26;
		private static readonly JMethod getAttributeNS_mid27;
		private static readonly JMethod getAttributeNode_mid28;
		private static readonly JMethod getAttributeNodeNS_mid29;
		private static readonly JMethod getElementsByTagName_mid30;
		private static readonly JMethod getElementsByTagNameNS_mid31;
		private static readonly JMethod getSchemaTypeInfo_mid32;
		private static readonly JMethod getTagName_mid33;
		private static readonly JMethod hasAttribute_mid34;
		private static readonly JMethod hasAttributeNS_mid35;
		private static readonly JMethod removeAttributeNS_mid36;
		private static readonly JMethod removeAttributeNode_mid37;
		private static readonly JMethod setAttributeNS_mid38;
		private static readonly JMethod setAttributeNode_mid39;
		private static readonly JMethod setAttributeNodeNS_mid40;
		private static readonly JMethod setIdAttribute_mid41;
		private static readonly JMethod setIdAttributeNS_mid42;
		private static readonly JMethod setIdAttributeNode_mid43;
		private static readonly JMethod normalize_mid44;
		private static readonly JMethod isSupported_mid45;
		private static readonly JMethod getAttributes_mid46;
		private static readonly JMethod removeChild_mid47;
		private static readonly JMethod getLocalName_mid48;
		private static readonly JMethod appendChild_mid49;
		private static readonly JMethod setNodeValue_mid50;
		private static readonly JMethod cloneNode_mid51;
		private static readonly JMethod compareDocumentPosition_mid52;
		private static readonly JMethod getBaseURI_mid53;
		private static readonly JMethod getChildNodes_mid54;
		private static readonly JMethod getFeature_mid55;
		private static readonly JMethod getFirstChild_mid56;
		private static readonly JMethod getLastChild_mid57;
		private static readonly JMethod getNamespaceURI_mid58;
		private static readonly JMethod getNextSibling_mid59;
		private static readonly JMethod getNodeName_mid60;
		private static readonly JMethod getNodeType_mid61;
		private static readonly JMethod getNodeValue_mid62;
		private static readonly JMethod getOwnerDocument_mid63;
		private static readonly JMethod getParentNode_mid64;
		private static readonly JMethod getPrefix_mid65;
		private static readonly JMethod getPreviousSibling_mid66;
		private static readonly JMethod getTextContent_mid67;
		private static readonly JMethod getUserData_mid68;
		private static readonly JMethod hasAttributes_mid69;
		private static readonly JMethod hasChildNodes_mid70;
		private static readonly JMethod insertBefore_mid71;
		private static readonly JMethod isDefaultNamespace_mid72;
		private static readonly JMethod isEqualNode_mid73;
		private static readonly JMethod isSameNode_mid74;
		private static readonly JMethod lookupNamespaceURI_mid75;
		private static readonly JMethod lookupPrefix_mid76;
		private static readonly JMethod replaceChild_mid77;
		private static readonly JMethod setPrefix_mid78;
		private static readonly JMethod setTextContent_mid79;
		private static readonly JMethod setUserData_mid80;

		/// <summary>
		/// Runs once, before the first instance is created or the JClass property is read, so every
		/// handle is ready before any wrapper method can use it. If ForName or any GetMethod call
		/// throws here, the runtime reports a TypeInitializationException and the type can't be
		/// used for the rest of the application domain.
		/// </summary>
		static HTMLScriptElementJNIImpl() {
			// The class name is given in slash-separated JNI form, not the dotted Java form.
			clazz = JClass.ForName("org/w3c/dom/html/HTMLScriptElement");
			// A descriptor lists parameter types in parentheses, then the return type. Here,
			// "()Ljava/lang/String;" means no parameters, and L...; names the object type String
			// as the result.
			getType_mid0 = clazz.GetMethod("getType",  "()Ljava/lang/String;");
			setType_mid1 = clazz.GetMethod("setType",  "(Ljava/lang/String;)V");
			getText_mid2 = clazz.GetMethod("getText",  "()Ljava/lang/String;");
			setText_mid3 = clazz.GetMethod("setText",  "(Ljava/lang/String;)V");
			getEvent_mid4 = clazz.GetMethod("getEvent",  "()Ljava/lang/String;");
			getCharset_mid5 = clazz.GetMethod("getCharset",  "()Ljava/lang/String;");
			setCharset_mid6 = clazz.GetMethod("setCharset",  "(Ljava/lang/String;)V");
			getSrc_mid7 = clazz.GetMethod("getSrc",  "()Ljava/lang/String;");
			setSrc_mid8 = clazz.GetMethod("setSrc",  "(Ljava/lang/String;)V");
			getHtmlFor_mid9 = clazz.GetMethod("getHtmlFor",  "()Ljava/lang/String;");
			setHtmlFor_mid10 = clazz.GetMethod("setHtmlFor",  "(Ljava/lang/String;)V");
			// Z is the JNI code for boolean. "()Z" takes nothing and returns a boolean, and "(Z)V"
			// on the next line takes one boolean and returns nothing (V).
			getDefer_mid11 = clazz.GetMethod("getDefer",  "()Z");
			setDefer_mid12 = clazz.GetMethod("setDefer",  "(Z)V");
			// The lookups can run in any order, because each stores only into its own field. That
			// is why setEvent can sit apart from getEvent.
			setEvent_mid13 = clazz.GetMethod("setEvent",  "(Ljava/lang/String;)V");
			getId_mid14 = clazz.GetMethod("getId",  "()Ljava/lang/String;");
			getClassName_mid15 = clazz.GetMethod("getClassName",  "()Ljava/lang/String;");
			setId_mid16 = clazz.GetMethod("setId",  "(Ljava/lang/String;)V");
			getTitle_mid17 = clazz.GetMethod("getTitle",  "()Ljava/lang/String;");
			setTitle_mid18 = clazz.GetMethod("setTitle",  "(Ljava/lang/String;)V");
			setClassName_mid19 = clazz.GetMethod("setClassName",  "(Ljava/lang/String;)V");
			setLang_mid20 = clazz.GetMethod("setLang",  "(Ljava/lang/String;)V");
			setDir_mid21 = clazz.GetMethod("setDir",  "(Ljava/lang/String;)V");
			getDir_mid22 = clazz.GetMethod("getDir",  "()Ljava/lang/String;");
			getLang_mid23 = clazz.GetMethod("getLang",  "()Ljava/lang/String;");
			// getAttribute takes one String and returns one. setAttribute on the next line takes
			// two Strings, in the same order the wrapper passes arg0 and arg1.
			getAttribute_mid24 = clazz.GetMethod("getAttribute",  "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid25 = clazz.GetMethod("setAttribute",  "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid26 = clazz.GetMethod("removeAttribute",  "(Ljava/lang/String;)V");
			getAttributeNS_mid27 = clazz.GetMethod("getAttributeNS",  "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			// Object types outside java.lang are written with their full slash-separated package
			// path, as with org/w3c/dom/Attr here.
			getAttributeNode_mid28 = clazz.GetMethod("getAttributeNode",  "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid29 = clazz.GetMethod("getAttributeNodeNS",  "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid30 = clazz.GetMethod("getElementsByTagName",  "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid31 = clazz.GetMethod("getElementsByTagNameNS",  "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid32 = clazz.GetMethod("getSchemaTypeInfo",  "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid33 = clazz.GetMethod("getTagName",  "()Ljava/lang/String;");
			hasAttribute_mid34 = clazz.GetMethod("hasAttribute",  "(Ljava/lang/String;)Z");
			hasAttributeNS_mid35 = clazz.GetMethod("hasAttributeNS",  "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid36 = clazz.GetMethod("removeAttributeNS",  "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid37 = clazz.GetMethod("removeAttributeNode",  "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Three String parameters and no result. The wrapper must pass exactly three
			// arguments, in this order, for the call to match.
			setAttributeNS_mid38 = clazz.GetMethod("setAttributeNS",  "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid39 = clazz.GetMethod("setAttributeNode",  "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid40 = clazz.GetMethod("setAttributeNodeNS",  "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// The descriptor mixes an object parameter with a primitive Z. setIdAttribute passes a
			// String and then a .NET bool in the same positions.
			setIdAttribute_mid41 = clazz.GetMethod("setIdAttribute",  "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid42 = clazz.GetMethod("setIdAttributeNS",  "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid43 = clazz.GetMethod("setIdAttributeNode",  "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid44 = clazz.GetMethod("normalize",  "()V");
			isSupported_mid45 = clazz.GetMethod("isSupported",  "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid46 = clazz.GetMethod("getAttributes",  "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid47 = clazz.GetMethod("removeChild",  "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid48 = clazz.GetMethod("getLocalName",  "()Ljava/lang/String;");
			appendChild_mid49 = clazz.GetMethod("appendChild",  "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid50 = clazz.GetMethod("setNodeValue",  "(Ljava/lang/String;)V");
			// cloneNode takes one boolean and returns a Node. The wrapper method passes its bool
			// argument straight through.
			cloneNode_mid51 = clazz.GetMethod("cloneNode",  "(Z)Lorg/w3c/dom/Node;");
			// The return code S is a Java short, so compareDocumentPosition reads it with
			// CallShort as a .NET short. Both are 16-bit signed values, so every value is kept.
			compareDocumentPosition_mid52 = clazz.GetMethod("compareDocumentPosition",  "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid53 = clazz.GetMethod("getBaseURI",  "()Ljava/lang/String;");
			getChildNodes_mid54 = clazz.GetMethod("getChildNodes",  "()Lorg/w3c/dom/NodeList;");
			getFeature_mid55 = clazz.GetMethod("getFeature",  "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid56 = clazz.GetMethod("getFirstChild",  "()Lorg/w3c/dom/Node;");
			getLastChild_mid57 = clazz.GetMethod("getLastChild",  "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid58 = clazz.GetMethod("getNamespaceURI",  "()Ljava/lang/String;");
			getNextSibling_mid59 = clazz.GetMethod("getNextSibling",  "()Lorg/w3c/dom/Node;");
			getNodeName_mid60 = clazz.GetMethod("getNodeName",  "()Ljava/lang/String;");
			// Like compareDocumentPosition, getNodeType returns S and is read with CallShort.
			getNodeType_mid61 = clazz.GetMethod("getNodeType",  "()S");
			getNodeValue_mid62 = clazz.GetMethod("getNodeValue",  "()Ljava/lang/String;");
			getOwnerDocument_mid63 = clazz.GetMethod("getOwnerDocument",  "()Lorg/w3c/dom/Document;");
			getParentNode_mid64 = clazz.GetMethod("getParentNode",  "()Lorg/w3c/dom/Node;");
			getPrefix_mid65 = clazz.GetMethod("getPrefix",  "()Ljava/lang/String;");
			getPreviousSibling_mid66 = clazz.GetMethod("getPreviousSibling",  "()Lorg/w3c/dom/Node;");
			getTextContent_mid67 = clazz.GetMethod("getTextContent",  "()Ljava/lang/String;");
			// A java.lang.Object return type is written as Ljava/lang/Object;. The matching
			// wrapper can therefore only give back the generic java.lang.Object wrapper.
			getUserData_mid68 = clazz.GetMethod("getUserData",  "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid69 = clazz.GetMethod("hasAttributes",  "()Z");
			hasChildNodes_mid70 = clazz.GetMethod("hasChildNodes",  "()Z");
			insertBefore_mid71 = clazz.GetMethod("insertBefore",  "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid72 = clazz.GetMethod("isDefaultNamespace",  "(Ljava/lang/String;)Z");
			isEqualNode_mid73 = clazz.GetMethod("isEqualNode",  "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid74 = clazz.GetMethod("isSameNode",  "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid75 = clazz.GetMethod("lookupNamespaceURI",  "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid76 = clazz.GetMethod("lookupPrefix",  "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid77 = clazz.GetMethod("replaceChild",  "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid78 = clazz.GetMethod("setPrefix",  "(Ljava/lang/String;)V");
			setTextContent_mid79 = clazz.GetMethod("setTextContent",  "(Ljava/lang/String;)V");
			// This is the last lookup and the only one with three object parameters of different
			// types: String, Object and UserDataHandler, returning Object.
			setUserData_mid80 = clazz.GetMethod("setUserData",  "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}

		/// <summary>
		/// Wraps an existing Java object handed over as a JObject. There is no check here that the
		/// object really implements HTMLScriptElement; calls go through the handles resolved above
		/// against whatever object was given.
		/// </summary>
		public HTMLScriptElementJNIImpl(JObject other) : base(other) {
		}

		/// <summary>
		/// Gives callers the already-resolved Java type, so they don't need to look it up again by
		/// name.
		/// </summary>
		public static JClass JClass {
			get {
				return clazz;
			}
		}

		//java.lang.String org.w3c.dom.html.HTMLScriptElement.getType()
		public java.lang.String getType() {
			// Every String getter follows this pattern. The handle is called with no arguments,
			// and the returned object goes straight into a new java.lang.String wrapper, with no
			// null check in this method. Each call builds a new wrapper, so two calls give two
			// distinct .NET objects even for the same Java string.
			java.lang.String __return_val = new java.lang.String(getType_mid0.CallObject(this));
			return __return_val;
		}

		//void org.w3c.dom.html.HTMLScriptElement.setType(java.lang.String arg0)
		public void setType(java.lang.String arg0) {
			// Every setter follows this pattern. The argument is a java.lang.String wrapper, not a
			// .NET string, so callers must build that wrapper first. CallVoid discards any result,
			// matching the V in the descriptor.
			setType_mid1.CallVoid(this, arg0);
		}

		//java.lang.String org.w3c.dom.html.HTMLScriptElement.getText()
		public java.lang.String getText() {
			// getText reads through its own handle in the same way as getType; the two getters
			// share nothing but the receiver.
			java.lang.String __return_val = new java.lang.String(getText_mid2.CallObject(this));
			return __return_val;
		}

		//void org.w3c.dom.html.HTMLScriptElement.setText(java.lang.String arg0)
		public void setText(java.lang.String arg0) {
			setText_mid3.CallVoid(this, arg0);
		}

		//java.lang.String org.w3c.dom.html.HTMLScriptElement.getEvent()
		public java.lang.String getEvent() {
			// getEvent and setEvent use separate handles and descriptors. The getter returns a
			// String, and the setter, further down, takes one.
			java.lang.String __return_val = new java.lang.String(getEvent_mid4.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.html.HTMLScriptElement.getCharset()
		public java.lang.String getCharset() {
			// getCharset wraps its result in a fresh java.lang.String, as the other String getters
			// do.
			java.lang.String __return_val = new java.lang.String(getCharset_mid5.CallObject(this));
			return __return_val;
		}

		//void org.w3c.dom.html.HTMLScriptElement.setCharset(java.lang.String arg0)
		public void setCharset(java.lang.String arg0) {
			setCharset_mid6.CallVoid(this, arg0);
		}

		//java.lang.String org.w3c.dom.html.HTMLScriptElement.getSrc()
		public java.lang.String getSrc() {
			// getSrc gives back the Java string as returned, wrapped in a new java.lang.String;
			// nothing here changes or checks it.
			java.lang.String __return_val = new java.lang.String(getSrc_mid7.CallObject(this));
			return __return_val;
		}

		//void org.w3c.dom.html.HTMLScriptElement.setSrc(java.lang.String arg0)
		public void setSrc(java.lang.String arg0) {
			setSrc_mid8.CallVoid(this, arg0);
		}

		//java.lang.String org.w3c.dom.html.HTMLScriptElement.getHtmlFor()
		public java.lang.String getHtmlFor() {
			// getHtmlFor and setHtmlFor form a pair; each reaches Java only through its own
			// handle.
			java.lang.String __return_val = new java.lang.String(getHtmlFor_mid9.CallObject(this));
			return __return_val;
		}

		//void org.w3c.dom.html.HTMLScriptElement.setHtmlFor(java.lang.String arg0)
		public void setHtmlFor(java.lang.String arg0) {
			setHtmlFor_mid10.CallVoid(this, arg0);
		}

		//boolean org.w3c.dom.html.HTMLScriptElement.getDefer()
		public bool getDefer() {
			// Getter and setter both work with a .NET bool.
			bool __return_val = getDefer_mid11.CallBoolean(this);
			return __return_val;
		}

		//void org.w3c.dom.html.HTMLScriptElement.setDefer(boolean arg0)
		public void setDefer(bool arg0) {
			// The .NET bool is passed directly as the single argument, lining up with the one Z
			// parameter in "(Z)V".
			setDefer_mid12.CallVoid(this, arg0);
		}

		//void org.w3c.dom.html.HTMLScriptElement.setEvent(java.lang.String arg0)
		public void setEvent(java.lang.String arg0) {
			// setEvent sits apart from getEvent, but it works the same way as every other String
			// setter.
			setEvent_mid13.CallVoid(this, arg0);
		}

		//java.lang.String org.w3c.dom.html.HTMLElement.getId()
		public java.lang.String getId() {
			// From here down to getLang, the methods come from HTMLElement. Their handles were
			// still looked up on the HTMLScriptElement type in the static constructor, like all
			// the others.
			java.lang.String __return_val = new java.lang.String(getId_mid14.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.html.HTMLElement.getClassName()
		public java.lang.String getClassName() {
			java.lang.String __return_val = new java.lang.String(getClassName_mid15.CallObject(this));
			return __return_val;
		}

		//void org.w3c.dom.html.HTMLElement.setId(java.lang.String arg0)
		public void setId(java.lang.String arg0) {
			// setId takes a java.lang.String and forwards it unchanged.
			setId_mid16.CallVoid(this, arg0);
		}

		//java.lang.String org.w3c.dom.html.HTMLElement.getTitle()
		public java.lang.String getTitle() {
			java.lang.String __return_val = new java.lang.String(getTitle_mid17.CallObject(this));
			return __return_val;
		}

		//void org.w3c.dom.html.HTMLElement.setTitle(java.lang.String arg0)
		public void setTitle(java.lang.String arg0) {
			setTitle_mid18.CallVoid(this, arg0);
		}

		//void org.w3c.dom.html.HTMLElement.setClassName(java.lang.String arg0)
		public void setClassName(java.lang.String arg0) {
			setClassName_mid19.CallVoid(this, arg0);
		}

		//void org.w3c.dom.html.HTMLElement.setLang(java.lang.String arg0)
		public void setLang(java.lang.String arg0) {
			// setLang and setDir each pass their single argument straight to the Java setter.
			setLang_mid20.CallVoid(this, arg0);
		}

		//void org.w3c.dom.html.HTMLElement.setDir(java.lang.String arg0)
		public void setDir(java.lang.String arg0) {
			setDir_mid21.CallVoid(this, arg0);
		}

		//java.lang.String org.w3c.dom.html.HTMLElement.getDir()
		public java.lang.String getDir() {
			java.lang.String __return_val = new java.lang.String(getDir_mid22.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.html.HTMLElement.getLang()
		public java.lang.String getLang() {
			java.lang.String __return_val = new java.lang.String(getLang_mid23.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Element.getAttribute(java.lang.String arg0)
		public java.lang.String getAttribute(java.lang.String arg0) {
			// The name argument goes first in the call, after the receiver. The string result is
			// wrapped in a new java.lang.String.
			java.lang.String __return_val = new java.lang.String(getAttribute_mid24.CallObject(this, arg0));
			return __return_val;
		}

		//void org.w3c.dom.Element.setAttribute(java.lang.String arg0, java.lang.String arg1)
		public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
			// arg0 and arg1 go to Java in the order given. Swapping them swaps which String fills
			// each of the two parameters in the descriptor.
			setAttribute_mid25.CallVoid(this, arg0, arg1);
		}

		//void org.w3c.dom.Element.removeAttribute(java.lang.String arg0)
		public void removeAttribute(java.lang.String arg0) {
			removeAttribute_mid26.CallVoid(this, arg0);
		}

		//java.lang.String org.w3c.dom.Element.getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			// getAttributeNS passes two String arguments and wraps the String result, like
			// getAttribute.
			java.lang.String __return_val = new java.lang.String(getAttributeNS_mid27.CallObject(this, arg0, arg1));
			return __return_val;
		}

		//org.w3c.dom.Attr org.w3c.dom.Element.getAttributeNode(java.lang.String arg0)
		public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
			// Attr results are wrapped in a new AttrJNIImpl, again with no null check in this
			// method.
			AttrJNIImpl __return_val = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid28.CallObject(this, arg0));
			return __return_val;
		}

		//org.w3c.dom.Attr org.w3c.dom.Element.getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
			AttrJNIImpl __return_val = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid29.CallObject(this, arg0, arg1));
			return __return_val;
		}

		//org.w3c.dom.NodeList org.w3c.dom.Element.getElementsByTagName(java.lang.String arg0)
		public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
			// The returned list is wrapped in NodeListJNIImpl, so any use of the list goes back
			// through JNI via that wrapper.
			NodeListJNIImpl __return_val = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid30.CallObject(this, arg0));
			return __return_val;
		}

		//org.w3c.dom.NodeList org.w3c.dom.Element.getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
			// getElementsByTagNameNS takes two Strings and wraps its list result in the same way.
			NodeListJNIImpl __return_val = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid31.CallObject(this, arg0, arg1));
			return __return_val;
		}

		//org.w3c.dom.TypeInfo org.w3c.dom.Element.getSchemaTypeInfo()
		public org.w3c.dom.TypeInfo getSchemaTypeInfo() {
			// getSchemaTypeInfo takes no arguments; its result is wrapped in TypeInfoJNIImpl.
			TypeInfoJNIImpl __return_val = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid32.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Element.getTagName()
		public java.lang.String getTagName() {
			// getTagName works like the other String getters, inherited here from Element.
			java.lang.String __return_val = new java.lang.String(getTagName_mid33.CallObject(this));
			return __return_val;
		}

		//boolean org.w3c.dom.Element.hasAttribute(java.lang.String arg0)
		public bool hasAttribute(java.lang.String arg0) {
			// The Z return is read with CallBoolean.
			bool __return_val = hasAttribute_mid34.CallBoolean(this, arg0);
			return __return_val;
		}

		//boolean org.w3c.dom.Element.hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			// Two String arguments go in, and a .NET bool comes back through CallBoolean, matching
			// the Z return in the descriptor.
			bool __return_val = hasAttributeNS_mid35.CallBoolean(this, arg0, arg1);
			return __return_val;
		}

		//void org.w3c.dom.Element.removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			removeAttributeNS_mid36.CallVoid(this, arg0, arg1);
		}

		//org.w3c.dom.Attr org.w3c.dom.Element.removeAttributeNode(org.w3c.dom.Attr arg0)
		public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
			// The Attr argument is passed to CallObject as given. The returned Attr comes back in
			// a new AttrJNIImpl, a separate .NET object even when Java returns the very node it
			// received, so reference equality on wrappers says nothing about Java identity.
			AttrJNIImpl __return_val = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid37.CallObject(this, arg0));
			return __return_val;
		}

		//void org.w3c.dom.Element.setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
			setAttributeNS_mid38.CallVoid(this, arg0, arg1, arg2);
		}

		//org.w3c.dom.Attr org.w3c.dom.Element.setAttributeNode(org.w3c.dom.Attr arg0)
		public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
			// setAttributeNode also wraps its returned Attr in a fresh AttrJNIImpl.
			AttrJNIImpl __return_val = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid39.CallObject(this, arg0));
			return __return_val;
		}

		//org.w3c.dom.Attr org.w3c.dom.Element.setAttributeNodeNS(org.w3c.dom.Attr arg0)
		public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
			AttrJNIImpl __return_val = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid40.CallObject(this, arg0));
			return __return_val;
		}

		//void org.w3c.dom.Element.setIdAttribute(java.lang.String arg0, boolean arg1)
		public void setIdAttribute(java.lang.String arg0, bool arg1) {
			// The String and the bool are passed in the order of the "(Ljava/lang/String;Z)V"
			// descriptor.
			setIdAttribute_mid41.CallVoid(this, arg0, arg1);
		}

		//void org.w3c.dom.Element.setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, boolean arg2)
		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
			// setIdAttributeNS takes three arguments: two Strings, then a bool, as in its
			// descriptor.
			setIdAttributeNS_mid42.CallVoid(this, arg0, arg1, arg2);
		}

		//void org.w3c.dom.Element.setIdAttributeNode(org.w3c.dom.Attr arg0, boolean arg1)
		public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) {
			// setIdAttributeNode passes an Attr object and then a bool to match its descriptor.
			setIdAttributeNode_mid43.CallVoid(this, arg0, arg1);
		}

		//void org.w3c.dom.Node.normalize()
		public void normalize() {
			// normalize takes no arguments and returns nothing; the whole effect is on the Java
			// side.
			normalize_mid44.CallVoid(this);
		}

		//boolean org.w3c.dom.Node.isSupported(java.lang.String arg0, java.lang.String arg1)
		public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
			// isSupported passes two Strings and returns a .NET bool.
			bool __return_val = isSupported_mid45.CallBoolean(this, arg0, arg1);
			return __return_val;
		}

		//org.w3c.dom.NamedNodeMap org.w3c.dom.Node.getAttributes()
		public org.w3c.dom.NamedNodeMap getAttributes() {
			// The attribute map comes back wrapped in NamedNodeMapJNIImpl.
			NamedNodeMapJNIImpl __return_val = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid46.CallObject(this));
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.removeChild(org.w3c.dom.Node arg0)
		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
			// Node results are always wrapped as the general NodeJNIImpl, whatever kind of node
			// Java returns.
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(removeChild_mid47.CallObject(this, arg0));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.getLocalName()
		public java.lang.String getLocalName() {
			// getLocalName wraps its String result like the other getters.
			java.lang.String __return_val = new java.lang.String(getLocalName_mid48.CallObject(this));
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.appendChild(org.w3c.dom.Node arg0)
		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
			// appendChild gives back a new NodeJNIImpl wrapper, not the .NET object that was
			// passed in as arg0.
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(appendChild_mid49.CallObject(this, arg0));
			return __return_val;
		}

		//void org.w3c.dom.Node.setNodeValue(java.lang.String arg0)
		public void setNodeValue(java.lang.String arg0) {
			setNodeValue_mid50.CallVoid(this, arg0);
		}

		//org.w3c.dom.Node org.w3c.dom.Node.cloneNode(boolean arg0)
		public org.w3c.dom.Node cloneNode(bool arg0) {
			// The copy comes back as a NodeJNIImpl, not as an HTMLScriptElementJNIImpl, so the
			// script-specific methods can't be reached through the returned type.
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(cloneNode_mid51.CallObject(this, arg0));
			return __return_val;
		}

		//short org.w3c.dom.Node.compareDocumentPosition(org.w3c.dom.Node arg0)
		public short compareDocumentPosition(org.w3c.dom.Node arg0) {
			short __return_val = compareDocumentPosition_mid52.CallShort(this, arg0);
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.getBaseURI()
		public java.lang.String getBaseURI() {
			// getBaseURI wraps its result in a fresh java.lang.String.
			java.lang.String __return_val = new java.lang.String(getBaseURI_mid53.CallObject(this));
			return __return_val;
		}

		//org.w3c.dom.NodeList org.w3c.dom.Node.getChildNodes()
		public org.w3c.dom.NodeList getChildNodes() {
			// The child list is wrapped in NodeListJNIImpl, as with getElementsByTagName.
			NodeListJNIImpl __return_val = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid54.CallObject(this));
			return __return_val;
		}

		//java.lang.Object org.w3c.dom.Node.getFeature(java.lang.String arg0, java.lang.String arg1)
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
			// Feature objects are wrapped only as the generic java.lang.Object, so any more
			// specific Java type is not visible through the result.
			java.lang.Object __return_val = new java.lang.Object(getFeature_mid55.CallObject(this, arg0, arg1));
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.getFirstChild()
		public org.w3c.dom.Node getFirstChild() {
			// getFirstChild, getLastChild and the sibling getters each wrap their result in a new
			// NodeJNIImpl.
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid56.CallObject(this));
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.getLastChild()
		public org.w3c.dom.Node getLastChild() {
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(getLastChild_mid57.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.getNamespaceURI()
		public java.lang.String getNamespaceURI() {
			java.lang.String __return_val = new java.lang.String(getNamespaceURI_mid58.CallObject(this));
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.getNextSibling()
		public org.w3c.dom.Node getNextSibling() {
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid59.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.getNodeName()
		public java.lang.String getNodeName() {
			java.lang.String __return_val = new java.lang.String(getNodeName_mid60.CallObject(this));
			return __return_val;
		}

		//short org.w3c.dom.Node.getNodeType()
		public short getNodeType() {
			// The node type comes back as a .NET short through CallShort, matching the S return in
			// the descriptor.
			short __return_val = getNodeType_mid61.CallShort(this);
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.getNodeValue()
		public java.lang.String getNodeValue() {
			java.lang.String __return_val = new java.lang.String(getNodeValue_mid62.CallObject(this));
			return __return_val;
		}

		//org.w3c.dom.Document org.w3c.dom.Node.getOwnerDocument()
		public org.w3c.dom.Document getOwnerDocument() {
			// The owner document is wrapped in DocumentJNIImpl rather than NodeJNIImpl.
			DocumentJNIImpl __return_val = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid63.CallObject(this));
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.getParentNode()
		public org.w3c.dom.Node getParentNode() {
			// getParentNode wraps its result as a general NodeJNIImpl.
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(getParentNode_mid64.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.getPrefix()
		public java.lang.String getPrefix() {
			java.lang.String __return_val = new java.lang.String(getPrefix_mid65.CallObject(this));
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.getPreviousSibling()
		public org.w3c.dom.Node getPreviousSibling() {
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid66.CallObject(this));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.getTextContent()
		public java.lang.String getTextContent() {
			// getTextContent wraps its String result like every other String getter.
			java.lang.String __return_val = new java.lang.String(getTextContent_mid67.CallObject(this));
			return __return_val;
		}

		//java.lang.Object org.w3c.dom.Node.getUserData(java.lang.String arg0)
		public java.lang.Object getUserData(java.lang.String arg0) {
			// Stored user data comes back wrapped as a plain java.lang.Object.
			java.lang.Object __return_val = new java.lang.Object(getUserData_mid68.CallObject(this, arg0));
			return __return_val;
		}

		//boolean org.w3c.dom.Node.hasAttributes()
		public bool hasAttributes() {
			// hasAttributes and hasChildNodes take no arguments and each return a .NET bool.
			bool __return_val = hasAttributes_mid69.CallBoolean(this);
			return __return_val;
		}

		//boolean org.w3c.dom.Node.hasChildNodes()
		public bool hasChildNodes() {
			bool __return_val = hasChildNodes_mid70.CallBoolean(this);
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
			// arg0 and arg1 go to Java in the order given. The result is a new NodeJNIImpl
			// wrapper.
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(insertBefore_mid71.CallObject(this, arg0, arg1));
			return __return_val;
		}

		//boolean org.w3c.dom.Node.isDefaultNamespace(java.lang.String arg0)
		public bool isDefaultNamespace(java.lang.String arg0) {
			bool __return_val = isDefaultNamespace_mid72.CallBoolean(this, arg0);
			return __return_val;
		}

		//boolean org.w3c.dom.Node.isEqualNode(org.w3c.dom.Node arg0)
		public bool isEqualNode(org.w3c.dom.Node arg0) {
			// isEqualNode hands the comparison to Java and returns its boolean.
			bool __return_val = isEqualNode_mid73.CallBoolean(this, arg0);
			return __return_val;
		}

		//boolean org.w3c.dom.Node.isSameNode(org.w3c.dom.Node arg0)
		public bool isSameNode(org.w3c.dom.Node arg0) {
			// Because every call builds new wrappers, this Java-side check is the one way here to
			// test node identity. Comparing wrapper references is not.
			bool __return_val = isSameNode_mid74.CallBoolean(this, arg0);
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.lookupNamespaceURI(java.lang.String arg0)
		public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
			// lookupNamespaceURI and lookupPrefix each take one String and wrap the String result.
			java.lang.String __return_val = new java.lang.String(lookupNamespaceURI_mid75.CallObject(this, arg0));
			return __return_val;
		}

		//java.lang.String org.w3c.dom.Node.lookupPrefix(java.lang.String arg0)
		public java.lang.String lookupPrefix(java.lang.String arg0) {
			java.lang.String __return_val = new java.lang.String(lookupPrefix_mid76.CallObject(this, arg0));
			return __return_val;
		}

		//org.w3c.dom.Node org.w3c.dom.Node.replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
			// arg0 and arg1 go to Java in the order given. The returned node comes back in a new
			// NodeJNIImpl.
			NodeJNIImpl __return_val = new org.w3c.dom.NodeJNIImpl(replaceChild_mid77.CallObject(this, arg0, arg1));
			return __return_val;
		}

		//void org.w3c.dom.Node.setPrefix(java.lang.String arg0)
		public void setPrefix(java.lang.String arg0) {
			setPrefix_mid78.CallVoid(this, arg0);
		}

		//void org.w3c.dom.Node.setTextContent(java.lang.String arg0)
		public void setTextContent(java.lang.String arg0) {
			// setTextContent passes its java.lang.String argument straight to the Java setter.
			setTextContent_mid79.CallVoid(this, arg0);
		}

		//java.lang.Object org.w3c.dom.Node.setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
			// All three arguments are passed in the order of the descriptor. The Java result is
			// wrapped as a generic java.lang.Object.
			java.lang.Object __return_val = new java.lang.Object(setUserData_mid80.CallObject(this, arg0, arg1, arg2));
			return __return_val;
		}
	}
}
