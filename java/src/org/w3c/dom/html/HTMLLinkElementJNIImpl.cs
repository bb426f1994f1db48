/*
 * Wraps a Java HTML link element reached through JNI so that C# code can call it through the
 * HTMLLinkElement interface. The static constructor runs once, before the type is first used; it
 * resolves the Java class and then one method handle per exposed operation, and caches them in
 * static readonly fields. Each instance method picks its cached handle, invokes it on the wrapped
 * Java object with the caller's arguments, and returns either the primitive result or a fresh C#
 * wrapper built around the returned Java reference. The instance carries no state of its own
 * beyond the handle kept by the base object.
 */
using System;
using Caffeine.Jni;


namespace org.w3c.dom.html {
	
	
	/// <summary>
	/// Sealed wrapper whose link, element and node operations all forward to the same Java object.
	/// Methods that are logically one DOM attribute come in get/set pairs sharing nothing but that
	/// Java object.
	/// </summary>
	public sealed class HTMLLinkElementJNIImpl : java.lang.Object, HTMLLinkElement {
		
		/// <summary>
		/// Adopts an existing Java reference; the base type keeps it, and every forwarding call
		/// below passes this instance as the Java receiver.
		/// </summary>
		public HTMLLinkElementJNIImpl(JObject other) 
		  :
		  base(other)
		  {}
		
		
		/// <summary>
		/// Exposes the class resolved in the static constructor, so reading it also forces that
		/// one-time lookup. Because this property is named like its type, C# lets the static
		/// constructor's JClass.ForName still bind to the type's static method; renaming either
		/// side changes how that call resolves.
		/// </summary>
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		// -----------------------------------------
		// ---------- Private Static data ----------
		// -----------------------------------------
		
		static HTMLLinkElementJNIImpl() {
			// Must run before every other lookup because each GetMethod call reads clazz. If this
			// or any later lookup throws, C# turns it into a TypeInitializationException and the
			// type stays unusable for the rest of the process.
			clazz=JClass.ForName("org/w3c/dom/html/HTMLLinkElement");
			// The second argument is a JNI method descriptor: "()Ljava/lang/String;" means no
			// parameters and a java.lang.String return, and it must match the Java declaration
			// exactly for the lookup to find the method.
			getType_mid0 = clazz.GetMethod("getType", "()Ljava/lang/String;");
			getTarget_mid1 = clazz.GetMethod("getTarget", "()Ljava/lang/String;");
			// "(Ljava/lang/String;)V" reads as one String parameter and a void return, the shape
			// shared by every setter resolved here.
			setTarget_mid2 = clazz.GetMethod("setTarget", "(Ljava/lang/String;)V");
			setType_mid3 = clazz.GetMethod("setType", "(Ljava/lang/String;)V");
			getCharset_mid4 = clazz.GetMethod("getCharset", "()Ljava/lang/String;");
			setCharset_mid5 = clazz.GetMethod("setCharset", "(Ljava/lang/String;)V");
			getMedia_mid6 = clazz.GetMethod("getMedia", "()Ljava/lang/String;");
			setMedia_mid7 = clazz.GetMethod("setMedia", "(Ljava/lang/String;)V");
			// "()Z" is no parameters and a Java boolean result, which is why getDisabled uses
			// CallBoolean rather than CallObject.
			getDisabled_mid8 = clazz.GetMethod("getDisabled", "()Z");
			getHref_mid9 = clazz.GetMethod("getHref", "()Ljava/lang/String;");
			// "(Z)V" takes one boolean and returns nothing; the C# setDisabled passes a
			// System.Boolean into this slot.
			setDisabled_mid10 = clazz.GetMethod("setDisabled", "(Z)V");
			getHreflang_mid11 = clazz.GetMethod("getHreflang", "()Ljava/lang/String;");
			getRel_mid12 = clazz.GetMethod("getRel", "()Ljava/lang/String;");
			getRev_mid13 = clazz.GetMethod("getRev", "()Ljava/lang/String;");
			setHref_mid14 = clazz.GetMethod("setHref", "(Ljava/lang/String;)V");
			setHreflang_mid15 = clazz.GetMethod("setHreflang", "(Ljava/lang/String;)V");
			setRel_mid16 = clazz.GetMethod("setRel", "(Ljava/lang/String;)V");
			setRev_mid17 = clazz.GetMethod("setRev", "(Ljava/lang/String;)V");
			getId_mid18 = clazz.GetMethod("getId", "()Ljava/lang/String;");
			getClassName_mid19 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
			setId_mid20 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
			getTitle_mid21 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
			setTitle_mid22 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
			setClassName_mid23 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
			setLang_mid24 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
			setDir_mid25 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
			getDir_mid26 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
			getLang_mid27 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
			// Two String parameters in order and a String result; the C# caller's argument order
			// must follow the descriptor's order.
			getAttribute_mid28 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid29 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid30 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid31 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			// The return type here is an org/w3c/dom/Attr reference, so the matching C# method
			// wraps the result in AttrJNIImpl instead of java.lang.String.
			getAttributeNode_mid32 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid33 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid34 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid35 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid36 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid37 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			hasAttribute_mid38 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid39 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid40 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid41 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNS_mid42 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid43 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid44 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// "(Ljava/lang/String;Z)V" mixes an object and a primitive: a String name followed by
			// a boolean flag, returning nothing.
			setIdAttribute_mid45 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid46 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid47 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid48 = clazz.GetMethod("normalize", "()V");
			isSupported_mid49 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid50 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid51 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid52 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid53 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid54 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			cloneNode_mid55 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// "S" is the JNI code for a Java short, read back through CallShort as System.Int16.
			compareDocumentPosition_mid56 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid57 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid58 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			getFeature_mid59 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid60 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid61 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid62 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid63 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid64 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid65 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid66 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid67 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid68 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid69 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid70 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid71 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid72 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid73 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid74 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid75 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid76 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid77 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid78 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid79 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid80 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid81 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid82 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid83 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// Last and widest lookup: three object parameters (String key, Object data,
			// UserDataHandler) and an Object result, matching the three-argument CallObject in
			// setUserData.
			setUserData_mid84 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		
		// --------------------------------------
		// ---------- Private Static Fields -----
		// --------------------------------------
		static readonly Caffeine.Jni.JClass clazz;
		/// <summary>
		/// Each field holds the handle resolved for the Java method named before its suffix; the
		/// number only records lookup order, and each field is written once, by the static
		/// constructor.
		/// </summary>
		static readonly Caffeine.Jni.JMethod getType_mid0;
		static readonly Caffeine.Jni.JMethod getTarget_mid1;
		static readonly Caffeine.Jni.JMethod setTarget_mid2;
		static readonly Caffeine.Jni.JMethod setType_mid3;
		static readonly Caffeine.Jni.JMethod getCharset_mid4;
		static readonly Caffeine.Jni.JMethod setCharset_mid5;
		static readonly Caffeine.Jni.JMethod getMedia_mid6;
		static readonly Caffeine.Jni.JMethod setMedia_mid7;
		static readonly Caffeine.Jni.JMethod getDisabled_mid8;
		static readonly Caffeine.Jni.JMethod getHref_mid9;
		static readonly Caffeine.Jni.JMethod setDisabled_mid10;
		static readonly Caffeine.Jni.JMethod getHreflang_mid11;
		static readonly Caffeine.Jni.JMethod getRel_mid12;
		static readonly Caffeine.Jni.JMethod getRev_mid13;
		static readonly Caffeine.Jni.JMethod setHref_mid14;
		static readonly Caffeine.Jni.JMethod setHreflang_mid15;
		static readonly Caffeine.Jni.JMethod setRel_mid16;
		static readonly Caffeine.Jni.JMethod setRev_mid17;
		static readonly Caffeine.Jni.JMethod getId_mid18;
		static readonly Caffeine.Jni.JMethod getClassName_mid19;
		static readonly Caffeine.Jni.JMethod setId_mid20;
		static readonly Caffeine.Jni.JMethod getTitle_mid21;
		static readonly Caffeine.Jni.JMethod setTitle_mid22;
		static readonly Caffeine.Jni.JMethod setClassName_mid23;
		static readonly Caffeine.Jni.JMethod setLang_mid24;
		static readonly Caffeine.Jni.JMethod setDir_mid25;
		static readonly Caffeine.Jni.JMethod getDir_mid26;
		static readonly Caffeine.Jni.JMethod getLang_mid27;
		static readonly Caffeine.Jni.JMethod getAttribute_mid28;
		static readonly Caffeine.Jni.JMethod setAttribute_mid29;
		static readonly Caffeine.Jni.JMethod removeAttribute_mid30;
		static readonly Caffeine.Jni.JMethod getAttributeNS_mid31;
		static readonly Caffeine.Jni.JMethod getAttributeNode_mid32;
		static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid33;
		static readonly Caffeine.Jni.JMethod getElementsByTagName_mid34;
		static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid35;
		static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid36;
		static readonly Caffeine.Jni.JMethod getTagName_mid37;
		static readonly Caffeine.Jni.JMethod hasAttribute_mid38;
		static readonly Caffeine.Jni.JMethod hasAttributeNS_mid39;
		static readonly Caffeine.Jni.JMethod removeAttributeNS_mid40;
		static readonly Caffeine.Jni.JMethod removeAttributeNode_mid41;
		static readonly Caffeine.Jni.JMethod setAttributeNS_mid42;
		static readonly Caffeine.Jni.JMethod setAttributeNode_mid43;
		static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid44;
		static readonly Caffeine.Jni.JMethod setIdAttribute_mid45;
		static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid46;
		static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid47;
		static readonly Caffeine.Jni.JMethod normalize_mid48;
		static readonly Caffeine.Jni.JMethod isSupported_mid49;
		static readonly Caffeine.Jni.JMethod getAttributes_mid50;
		static readonly Caffeine.Jni.JMethod removeChild_mid51;
		static readonly Caffeine.Jni.JMethod getLocalName_mid52;
		static readonly Caffeine.Jni.JMethod appendChild_mid53;
		static readonly Caffeine.Jni.JMethod setNodeValue_mid54;
		static readonly Caffeine.Jni.JMethod cloneNode_mid55;
		static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid56;
		static readonly Caffeine.Jni.JMethod getBaseURI_mid57;
		static readonly Caffeine.Jni.JMethod getChildNodes_mid58;
		static readonly Caffeine.Jni.JMethod getFeature_mid59;
		static readonly Caffeine.Jni.JMethod getFirstChild_mid60;
		static readonly Caffeine.Jni.JMethod getLastChild_mid61;
		static readonly Caffeine.Jni.JMethod getNamespaceURI_mid62;
		static readonly Caffeine.Jni.JMethod getNextSibling_mid63;
		static readonly Caffeine.Jni.JMethod getNodeName_mid64;
		static readonly Caffeine.Jni.JMethod getNodeType_mid65;
		static readonly Caffeine.Jni.JMethod getNodeValue_mid66;
		static readonly Caffeine.Jni.JMethod getOwnerDocument_mid67;
		static readonly Caffeine.Jni.JMethod getParentNode_mid68;
		static readonly Caffeine.Jni.JMethod getPrefix_mid69;
		static readonly Caffeine.Jni.JMethod getPreviousSibling_mid70;
		static readonly Caffeine.Jni.JMethod getTextContent_mid71;
		static readonly Caffeine.Jni.JMethod getUserData_mid72;
		static readonly Caffeine.Jni.JMethod hasAttributes_mid73;
		static readonly Caffeine.Jni.JMethod hasChildNodes_mid74;
		static readonly Caffeine.Jni.JMethod insertBefore_mid75;
		static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid76;
		static readonly Caffeine.Jni.JMethod isEqualNode_mid77;
		static readonly Caffeine.Jni.JMethod isSameNode_mid78;
		static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid79;
		static readonly Caffeine.Jni.JMethod lookupPrefix_mid80;
		static readonly Caffeine.Jni.JMethod replaceChild_mid81;
		static readonly Caffeine.Jni.JMethod setPrefix_mid82;
		static readonly Caffeine.Jni.JMethod setTextContent_mid83;
		static readonly Caffeine.Jni.JMethod setUserData_mid84;

		/// <summary>
		/// The getter pattern: call the cached handle with this as receiver, then wrap whatever
		/// Java reference comes back in a new java.lang.String. The wrapping is done on every call
		/// with no branch on the returned value.
		/// </summary>
		public java.lang.String getType() {
			java.lang.String temp__491 = new java.lang.String(getType_mid0.CallObject(this));
			return temp__491;
		}

		public java.lang.String getTarget() {
			java.lang.String temp__493 = new java.lang.String(getTarget_mid1.CallObject(this));
			return temp__493;
		}

		/// <summary>
		/// The setter pattern: the argument goes straight to the Java method with no conversion or
		/// checking here, and the void call yields nothing to return.
		/// </summary>
		public void setTarget(java.lang.String arg0) {
			setTarget_mid2.CallVoid(this, arg0);
			
		}

		public void setType(java.lang.String arg0) {
			setType_mid3.CallVoid(this, arg0);
			
		}

		public java.lang.String getCharset() {
			java.lang.String temp__494 = new java.lang.String(getCharset_mid4.CallObject(this));
			return temp__494;
		}

		public void setCharset(java.lang.String arg0) {
			setCharset_mid5.CallVoid(this, arg0);
			
		}

		public java.lang.String getMedia() {
			java.lang.String temp__495 = new java.lang.String(getMedia_mid6.CallObject(this));
			return temp__495;
		}

		public void setMedia(java.lang.String arg0) {
			setMedia_mid7.CallVoid(this, arg0);
			
		}

		/// <summary>
		/// Primitive results come back directly from CallBoolean, so no wrapper object is created.
		/// </summary>
		public System.Boolean getDisabled() {
			System.Boolean temp__496 = getDisabled_mid8.CallBoolean(this);
			return temp__496;
		}

		public java.lang.String getHref() {
			java.lang.String temp__497 = new java.lang.String(getHref_mid9.CallObject(this));
			return temp__497;
		}

		/// <summary>
		/// The C# boolean is forwarded as the single "Z" parameter resolved for setDisabled.
		/// </summary>
		public void setDisabled(System.Boolean arg0) {
			setDisabled_mid10.CallVoid(this, arg0);
			
		}

		public java.lang.String getHreflang() {
			java.lang.String temp__498 = new java.lang.String(getHreflang_mid11.CallObject(this));
			return temp__498;
		}

		public java.lang.String getRel() {
			java.lang.String temp__499 = new java.lang.String(getRel_mid12.CallObject(this));
			return temp__499;
		}

		public java.lang.String getRev() {
			java.lang.String temp__500 = new java.lang.String(getRev_mid13.CallObject(this));
			return temp__500;
		}

		public void setHref(java.lang.String arg0) {
			setHref_mid14.CallVoid(this, arg0);
			
		}

		public void setHreflang(java.lang.String arg0) {
			setHreflang_mid15.CallVoid(this, arg0);
			
		}

		public void setRel(java.lang.String arg0) {
			setRel_mid16.CallVoid(this, arg0);
			
		}

		public void setRev(java.lang.String arg0) {
			setRev_mid17.CallVoid(this, arg0);
			
		}

		public java.lang.String getId() {
			java.lang.String temp__505 = new java.lang.String(getId_mid18.CallObject(this));
			return temp__505;
		}

		public java.lang.String getClassName() {
			java.lang.String temp__506 = new java.lang.String(getClassName_mid19.CallObject(this));
			return temp__506;
		}

		public void setId(java.lang.String arg0) {
			setId_mid20.CallVoid(this, arg0);
			
		}

		public java.lang.String getTitle() {
			java.lang.String temp__507 = new java.lang.String(getTitle_mid21.CallObject(this));
			return temp__507;
		}

		public void setTitle(java.lang.String arg0) {
			setTitle_mid22.CallVoid(this, arg0);
			
		}

		public void setClassName(java.lang.String arg0) {
			setClassName_mid23.CallVoid(this, arg0);
			
		}

		public void setLang(java.lang.String arg0) {
			setLang_mid24.CallVoid(this, arg0);
			
		}

		public void setDir(java.lang.String arg0) {
			setDir_mid25.CallVoid(this, arg0);
			
		}

		public java.lang.String getDir() {
			java.lang.String temp__508 = new java.lang.String(getDir_mid26.CallObject(this));
			return temp__508;
		}

		public java.lang.String getLang() {
			java.lang.String temp__509 = new java.lang.String(getLang_mid27.CallObject(this));
			return temp__509;
		}

		/// <summary>
		/// Same as the plain getters but with the attribute name forwarded as the only Java
		/// argument.
		/// </summary>
		public java.lang.String getAttribute(java.lang.String arg0) {
			java.lang.String temp__515 = new java.lang.String(getAttribute_mid28.CallObject(this, arg0));
			return temp__515;
		}

		public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
			setAttribute_mid29.CallVoid(this, arg0, arg1);
			
		}

		public void removeAttribute(java.lang.String arg0) {
			removeAttribute_mid30.CallVoid(this, arg0);
			
		}

		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			java.lang.String temp__516 = new java.lang.String(getAttributeNS_mid31.CallObject(this, arg0, arg1));
			return temp__516;
		}

		/// <summary>
		/// The Java Attr reference is wrapped as AttrJNIImpl, which is returned through the Attr
		/// interface type.
		/// </summary>
		public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
			org.w3c.dom.AttrJNIImpl temp__517 = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid32.CallObject(this, arg0));
			return temp__517;
		}

		public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
			org.w3c.dom.AttrJNIImpl temp__518 = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid33.CallObject(this, arg0, arg1));
			return temp__518;
		}

		public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
			org.w3c.dom.NodeListJNIImpl temp__558 = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid34.CallObject(this, arg0));
			return temp__558;
		}

		public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
			org.w3c.dom.NodeListJNIImpl temp__559 = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid35.CallObject(this, arg0, arg1));
			return temp__559;
		}

		/// <summary>
		/// The schema type info comes back as a Java reference and is wrapped in TypeInfoJNIImpl.
		/// </summary>
		public org.w3c.dom.TypeInfo getSchemaTypeInfo() {
			org.w3c.dom.TypeInfoJNIImpl temp__560 = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid36.CallObject(this));
			return temp__560;
		}

		public java.lang.String getTagName() {
			java.lang.String temp__561 = new java.lang.String(getTagName_mid37.CallObject(this));
			return temp__561;
		}

		public System.Boolean hasAttribute(java.lang.String arg0) {
			bool temp__563 = hasAttribute_mid38.CallBoolean(this, arg0);
			return temp__563;
		}

		public System.Boolean hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			bool temp__564 = hasAttributeNS_mid39.CallBoolean(this, arg0, arg1);
			return temp__564;
		}

		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
			removeAttributeNS_mid40.CallVoid(this, arg0, arg1);
			
		}

		/// <summary>
		/// The node to remove is passed as is; under DOM rules the Java method returns the removed
		/// attribute, which is wrapped in a new AttrJNIImpl.
		/// </summary>
		public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
			org.w3c.dom.AttrJNIImpl temp__565 = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid41.CallObject(this, arg0));
			return temp__565;
		}

		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
			setAttributeNS_mid42.CallVoid(this, arg0, arg1, arg2);
			
		}

		public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
			org.w3c.dom.AttrJNIImpl temp__566 = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid43.CallObject(this, arg0));
			return temp__566;
		}

		public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
			org.w3c.dom.AttrJNIImpl temp__567 = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid44.CallObject(this, arg0));
			return temp__567;
		}

		/// <summary>
		/// Name first, then the flag, the same order as the "(Ljava/lang/String;Z)V" descriptor.
		/// </summary>
		public void setIdAttribute(java.lang.String arg0, System.Boolean arg1) {
			setIdAttribute_mid45.CallVoid(this, arg0, arg1);
			
		}

		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, System.Boolean arg2) {
			setIdAttributeNS_mid46.CallVoid(this, arg0, arg1, arg2);
			
		}

		public void setIdAttributeNode(org.w3c.dom.Attr arg0, System.Boolean arg1) {
			setIdAttributeNode_mid47.CallVoid(this, arg0, arg1);
			
		}

		public void normalize() {
			normalize_mid48.CallVoid(this);
			
		}

		public System.Boolean isSupported(java.lang.String arg0, java.lang.String arg1) {
			bool temp__568 = isSupported_mid49.CallBoolean(this, arg0, arg1);
			return temp__568;
		}

		/// <summary>
		/// The attribute map is wrapped in NamedNodeMapJNIImpl; each call builds a new wrapper
		/// around whatever Java map comes back.
		/// </summary>
		public org.w3c.dom.NamedNodeMap getAttributes() {
			org.w3c.dom.NamedNodeMapJNIImpl temp__569 = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid50.CallObject(this));
			return temp__569;
		}

		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
			org.w3c.dom.NodeJNIImpl temp__571 = new org.w3c.dom.NodeJNIImpl(removeChild_mid51.CallObject(this, arg0));
			return temp__571;
		}

		public java.lang.String getLocalName() {
			java.lang.String temp__572 = new java.lang.String(getLocalName_mid52.CallObject(this));
			return temp__572;
		}

		/// <summary>
		/// Each call builds a new NodeJNIImpl, so calling appendChild twice with the same node
		/// gives two distinct C# objects even when both wrap the same Java node.
		/// </summary>
		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
			org.w3c.dom.NodeJNIImpl temp__573 = new org.w3c.dom.NodeJNIImpl(appendChild_mid53.CallObject(this, arg0));
			return temp__573;
		}

		public void setNodeValue(java.lang.String arg0) {
			setNodeValue_mid54.CallVoid(this, arg0);
			
		}

		/// <summary>
		/// The boolean is the DOM deep flag, forwarded unchanged: true copies the subtree, false
		/// only this node, and the copy returns wrapped as a plain NodeJNIImpl.
		/// </summary>
		public org.w3c.dom.Node cloneNode(System.Boolean arg0) {
			org.w3c.dom.NodeJNIImpl temp__574 = new org.w3c.dom.NodeJNIImpl(cloneNode_mid55.CallObject(this, arg0));
			return temp__574;
		}

		/// <summary>
		/// Returns the Java short unchanged; under DOM rules it is a bitmask of document-position
		/// flags, so callers test bits instead of comparing the whole value.
		/// </summary>
		public System.Int16 compareDocumentPosition(org.w3c.dom.Node arg0) {
			short temp__575 = compareDocumentPosition_mid56.CallShort(this, arg0);
			return temp__575;
		}

		public java.lang.String getBaseURI() {
			java.lang.String temp__577 = new java.lang.String(getBaseURI_mid57.CallObject(this));
			return temp__577;
		}

		public org.w3c.dom.NodeList getChildNodes() {
			org.w3c.dom.NodeListJNIImpl temp__579 = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid58.CallObject(this));
			return temp__579;
		}

		/// <summary>
		/// The result is wrapped as a plain java.lang.Object whatever its Java runtime type, so
		/// callers needing a specific interface must wrap it again themselves.
		/// </summary>
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
			java.lang.Object temp__580 = new java.lang.Object(getFeature_mid59.CallObject(this, arg0, arg1));
			return temp__580;
		}

		public org.w3c.dom.Node getFirstChild() {
			org.w3c.dom.NodeJNIImpl temp__583 = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid60.CallObject(this));
			return temp__583;
		}

		public org.w3c.dom.Node getLastChild() {
			org.w3c.dom.NodeJNIImpl temp__584 = new org.w3c.dom.NodeJNIImpl(getLastChild_mid61.CallObject(this));
			return temp__584;
		}

		public java.lang.String getNamespaceURI() {
			java.lang.String temp__585 = new java.lang.String(getNamespaceURI_mid62.CallObject(this));
			return temp__585;
		}

		public org.w3c.dom.Node getNextSibling() {
			org.w3c.dom.NodeJNIImpl temp__587 = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid63.CallObject(this));
			return temp__587;
		}

		public java.lang.String getNodeName() {
			java.lang.String temp__588 = new java.lang.String(getNodeName_mid64.CallObject(this));
			return temp__588;
		}

		/// <summary>
		/// Forwards the Java short node type as is; no mapping to a C# enum happens here.
		/// </summary>
		public System.Int16 getNodeType() {
			short temp__589 = getNodeType_mid65.CallShort(this);
			return temp__589;
		}

		public java.lang.String getNodeValue() {
			java.lang.String temp__590 = new java.lang.String(getNodeValue_mid66.CallObject(this));
			return temp__590;
		}

		/// <summary>
		/// The owner document is wrapped as DocumentJNIImpl, a different wrapper type from the node
		/// wrappers used for tree navigation.
		/// </summary>
		public org.w3c.dom.Document getOwnerDocument() {
			org.w3c.dom.DocumentJNIImpl temp__592 = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid67.CallObject(this));
			return temp__592;
		}

		public org.w3c.dom.Node getParentNode() {
			org.w3c.dom.NodeJNIImpl temp__594 = new org.w3c.dom.NodeJNIImpl(getParentNode_mid68.CallObject(this));
			return temp__594;
		}

		public java.lang.String getPrefix() {
			java.lang.String temp__595 = new java.lang.String(getPrefix_mid69.CallObject(this));
			return temp__595;
		}

		public org.w3c.dom.Node getPreviousSibling() {
			org.w3c.dom.NodeJNIImpl temp__599 = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid70.CallObject(this));
			return temp__599;
		}

		public java.lang.String getTextContent() {
			java.lang.String temp__600 = new java.lang.String(getTextContent_mid71.CallObject(this));
			return temp__600;
		}

		/// <summary>
		/// User data comes back as a generic java.lang.Object wrapper; the key is passed through
		/// unchanged.
		/// </summary>
		public java.lang.Object getUserData(java.lang.String arg0) {
			java.lang.Object temp__602 = new java.lang.Object(getUserData_mid72.CallObject(this, arg0));
			return temp__602;
		}

		public System.Boolean hasAttributes() {
			bool temp__604 = hasAttributes_mid73.CallBoolean(this);
			return temp__604;
		}

		public System.Boolean hasChildNodes() {
			bool temp__605 = hasChildNodes_mid74.CallBoolean(this);
			return temp__605;
		}

		/// <summary>
		/// Argument order follows DOM: arg0 is the node to insert and arg1 the reference child it
		/// goes before.
		/// </summary>
		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
			org.w3c.dom.NodeJNIImpl temp__606 = new org.w3c.dom.NodeJNIImpl(insertBefore_mid75.CallObject(this, arg0, arg1));
			return temp__606;
		}

		public System.Boolean isDefaultNamespace(java.lang.String arg0) {
			bool temp__607 = isDefaultNamespace_mid76.CallBoolean(this, arg0);
			return temp__607;
		}

		public System.Boolean isEqualNode(org.w3c.dom.Node arg0) {
			bool temp__608 = isEqualNode_mid77.CallBoolean(this, arg0);
			return temp__608;
		}

		/// <summary>
		/// Because wrappers are created fresh on each call, C# reference equality says nothing
		/// about Java identity; this asks the Java side whether both wrap the same node.
		/// </summary>
		public System.Boolean isSameNode(org.w3c.dom.Node arg0) {
			bool temp__609 = isSameNode_mid78.CallBoolean(this, arg0);
			return temp__609;
		}

		public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
			java.lang.String temp__610 = new java.lang.String(lookupNamespaceURI_mid79.CallObject(this, arg0));
			return temp__610;
		}

		public java.lang.String lookupPrefix(java.lang.String arg0) {
			java.lang.String temp__611 = new java.lang.String(lookupPrefix_mid80.CallObject(this, arg0));
			return temp__611;
		}

		/// <summary>
		/// DOM order is new child first, old child second; the Java method returns the replaced
		/// node, wrapped here as NodeJNIImpl.
		/// </summary>
		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
			org.w3c.dom.NodeJNIImpl temp__612 = new org.w3c.dom.NodeJNIImpl(replaceChild_mid81.CallObject(this, arg0, arg1));
			return temp__612;
		}

		public void setPrefix(java.lang.String arg0) {
			setPrefix_mid82.CallVoid(this, arg0);
			
		}

		public void setTextContent(java.lang.String arg0) {
			setTextContent_mid83.CallVoid(this, arg0);
			
		}

		/// <summary>
		/// Under DOM rules the Java method returns the data previously stored under the key, which
		/// is wrapped here as a generic java.lang.Object.
		/// </summary>
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
			java.lang.Object temp__614 = new java.lang.Object(setUserData_mid84.CallObject(this, arg0, arg1, arg2));
			return temp__614;
		}
	}
	
}
