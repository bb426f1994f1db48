/*
 * Exposes a Java HTMLInputElement object to C# code by forwarding each interface call across JNI.
 * A static constructor resolves the Java class once. It then looks up one method handle per
 * operation, by name and JNI type descriptor, and stores each in a static readonly field. Each
 * instance wraps a single Java object reference, which it hands to the base constructor. Every
 * member passes the instance as the receiver to the matching handle's typed Call method. Object
 * results come back as fresh wrapper instances of the matching JNI implementation type, while int,
 * bool and short results are returned directly.
 */
using System;

namespace org.w3c.dom.html
{
	/// <summary>
	/// Sealed wrapper implementing HTMLInputElement. Besides the input-specific properties, it
	/// forwards Element- and Node-level operations such as getAttribute and appendChild. All of
	/// these are resolved against the same Java class handle.
	/// </summary>
	public sealed class HTMLInputElementJNIImpl : java.lang.Object, HTMLInputElement
	{
		/// <summary>
		/// Runs once, before the first instance is created or any static member is used, so every
		/// handle field is set before a forwarding method can run. Adding an interface method means
		/// adding three things: a field, a lookup here, and a forwarding method. The descriptor in
		/// the lookup must match the Java signature exactly.
		/// </summary>
		static HTMLInputElementJNIImpl()
		{
			// The class name uses the slash-separated JNI form rather than dots. Every later
			// lookup goes through this handle, so it must be assigned first.
			clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLInputElement");
			// "()Ljava/lang/String;" means no parameters and a java.lang.String result. The L...;
			// form names a reference type. The part after the closing parenthesis decides which
			// Call variant the forwarding method must use, here CallObject.
			getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			getValue_mid1 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
			// "(Z)V" takes one boolean and returns void, so setReadOnly forwards with CallVoid and
			// passes the C# bool as the single argument.
			setReadOnly_mid2 = clazz.GetMethod("setReadOnly", "(Z)V");
			setName_mid3 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
			getType_mid4 = clazz.GetMethod("getType", "()Ljava/lang/String;");
			getDefaultValue_mid5 = clazz.GetMethod("getDefaultValue", "()Ljava/lang/String;");
			// getSize is typed as a String here, unlike getMaxLength's "()I", so the two methods
			// use different Call variants and return types.
			getSize_mid6 = clazz.GetMethod("getSize", "()Ljava/lang/String;");
			setSize_mid7 = clazz.GetMethod("setSize", "(Ljava/lang/String;)V");
			setValue_mid8 = clazz.GetMethod("setValue", "(Ljava/lang/String;)V");
			select_mid9 = clazz.GetMethod("select", "()V");
			focus_mid10 = clazz.GetMethod("focus", "()V");
			click_mid11 = clazz.GetMethod("click", "()V");
			// "()I" returns a Java int, which is why getTabIndex uses CallInt instead of
			// CallObject. The same letter appears in setTabIndex's "(I)V" and in getMaxLength and
			// setMaxLength.
			getTabIndex_mid12 = clazz.GetMethod("getTabIndex", "()I");
			setDefaultValue_mid13 = clazz.GetMethod("setDefaultValue", "(Ljava/lang/String;)V");
			getMaxLength_mid14 = clazz.GetMethod("getMaxLength", "()I");
			getReadOnly_mid15 = clazz.GetMethod("getReadOnly", "()Z");
			blur_mid16 = clazz.GetMethod("blur", "()V");
			getDisabled_mid17 = clazz.GetMethod("getDisabled", "()Z");
			setDisabled_mid18 = clazz.GetMethod("setDisabled", "(Z)V");
			getAccessKey_mid19 = clazz.GetMethod("getAccessKey", "()Ljava/lang/String;");
			setAccessKey_mid20 = clazz.GetMethod("setAccessKey", "(Ljava/lang/String;)V");
			setTabIndex_mid21 = clazz.GetMethod("setTabIndex", "(I)V");
			getAlign_mid22 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
			getAlt_mid23 = clazz.GetMethod("getAlt", "()Ljava/lang/String;");
			setAlign_mid24 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
			setAlt_mid25 = clazz.GetMethod("setAlt", "(Ljava/lang/String;)V");
			// The return type is another DOM interface, so getForm wraps the result in
			// HTMLFormElementJNIImpl instead of a string wrapper.
			getForm_mid26 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
			getSrc_mid27 = clazz.GetMethod("getSrc", "()Ljava/lang/String;");
			setSrc_mid28 = clazz.GetMethod("setSrc", "(Ljava/lang/String;)V");
			getUseMap_mid29 = clazz.GetMethod("getUseMap", "()Ljava/lang/String;");
			setUseMap_mid30 = clazz.GetMethod("setUseMap", "(Ljava/lang/String;)V");
			getAccept_mid31 = clazz.GetMethod("getAccept", "()Ljava/lang/String;");
			// A "Z" return means boolean. getChecked and the other Z-returning handles are invoked
			// with CallBoolean.
			getChecked_mid32 = clazz.GetMethod("getChecked", "()Z");
			getDefaultChecked_mid33 = clazz.GetMethod("getDefaultChecked", "()Z");
			setAccept_mid34 = clazz.GetMethod("setAccept", "(Ljava/lang/String;)V");
			setChecked_mid35 = clazz.GetMethod("setChecked", "(Z)V");
			setDefaultChecked_mid36 = clazz.GetMethod("setDefaultChecked", "(Z)V");
			setMaxLength_mid37 = clazz.GetMethod("setMaxLength", "(I)V");
			getId_mid38 = clazz.GetMethod("getId", "()Ljava/lang/String;");
			getClassName_mid39 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
			setId_mid40 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
			getTitle_mid41 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
			setTitle_mid42 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
			setClassName_mid43 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
			setLang_mid44 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
			setDir_mid45 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
			getDir_mid46 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
			getLang_mid47 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
			getAttribute_mid48 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			// Two String parameters sit back to back inside the parentheses with no separator,
			// each ending in its own semicolon. Arguments must be passed in that order: name
			// first, then value, per the DOM setAttribute signature.
			setAttribute_mid49 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid50 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid51 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			// Attr-returning lookup. The L...; form carries the full slash-separated interface
			// name, and the forwarding method wraps the result as AttrJNIImpl.
			getAttributeNode_mid52 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid53 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid54 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid55 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid56 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid57 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			hasAttribute_mid58 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid59 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid60 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid61 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Three String parameters and a void return. setAttributeNS forwards arg0, arg1 and
			// arg2 in exactly this order.
			setAttributeNS_mid62 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid63 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid64 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Mixed parameter list: two Strings then a boolean, returning void. setIdAttributeNS
			// passes arg0 and arg1 as strings and arg2 as a bool, matching these positions.
			setIdAttribute_mid65 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid66 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid67 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid68 = clazz.GetMethod("normalize", "()V");
			isSupported_mid69 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			// NamedNodeMap result, which getAttributes wraps as NamedNodeMapJNIImpl.
			getAttributes_mid70 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid71 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid72 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid73 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid74 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			cloneNode_mid75 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// "S" is a Java short, so compareDocumentPosition and getNodeType use CallShort and
			// return a C# short.
			compareDocumentPosition_mid76 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid77 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid78 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			// The declared result is java.lang.Object, so getFeature wraps it in the base
			// java.lang.Object wrapper rather than in a DOM type.
			getFeature_mid79 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid80 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid81 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid82 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid83 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid84 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid85 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid86 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			// The descriptor names org/w3c/dom/Document, hence the DocumentJNIImpl wrapper in
			// getOwnerDocument.
			getOwnerDocument_mid87 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid88 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid89 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid90 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid91 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid92 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid93 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid94 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid95 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid96 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid97 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid98 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid99 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid100 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid101 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid102 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid103 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// Last lookup. It takes a String, an Object and a UserDataHandler and returns Object,
			// so setUserData forwards three arguments and wraps the result as java.lang.Object.
			setUserData_mid104 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}

		// Property getters
		public static Caffeine.Jni.JClass JClass {get { return clazz; } }

		/// <summary>
		/// Wraps an existing Java object reference. The reference goes to java.lang.Object and
		/// becomes the receiver for every forwarded call. No type check happens here, so the code
		/// assumes the referenced Java object implements HTMLInputElement.
		/// </summary>
		public HTMLInputElementJNIImpl(Caffeine.Jni.JObject other)
			: base(other)
		{}

		/// <summary>
		/// Getter pattern used throughout: call the handle on this, then wrap the returned
		/// reference in a new java.lang.String. Each call therefore yields a distinct C# object,
		/// even for repeated reads of the same value.
		/// </summary>
		public java.lang.String getName ()
		{
			java.lang.String __ret = new java.lang.String(getName_mid0.CallObject (this));
			return __ret;
		}

		public java.lang.String getValue ()
		{
			java.lang.String __ret = new java.lang.String(getValue_mid1.CallObject (this));
			return __ret;
		}

		public void setReadOnly (bool arg0)
		{
			// Setter pattern: the handle is invoked with CallVoid, receiver first and argument
			// after. Nothing is cached on the C# side, so the next getter call reads the Java
			// state again.
			setReadOnly_mid2.CallVoid (this, arg0);
		}

		public void setName (java.lang.String arg0)
		{
			setName_mid3.CallVoid (this, arg0);
		}

		public java.lang.String getType ()
		{
			java.lang.String __ret = new java.lang.String(getType_mid4.CallObject (this));
			return __ret;
		}

		public java.lang.String getDefaultValue ()
		{
			java.lang.String __ret = new java.lang.String(getDefaultValue_mid5.CallObject (this));
			return __ret;
		}

		public java.lang.String getSize ()
		{
			java.lang.String __ret = new java.lang.String(getSize_mid6.CallObject (this));
			return __ret;
		}

		public void setSize (java.lang.String arg0)
		{
			setSize_mid7.CallVoid (this, arg0);
		}

		public void setValue (java.lang.String arg0)
		{
			setValue_mid8.CallVoid (this, arg0);
		}

		public void select ()
		{
			// No-argument void operation matching "()V"; only the receiver is passed. focus,
			// click, blur and normalize follow the same shape.
			select_mid9.CallVoid (this);
		}

		public void focus ()
		{
			focus_mid10.CallVoid (this);
		}

		public void click ()
		{
			click_mid11.CallVoid (this);
		}

		public int getTabIndex ()
		{
			// Primitive results skip wrapping, so the int comes back by value.
			int __ret = getTabIndex_mid12.CallInt (this);
			return __ret;
		}

		public void setDefaultValue (java.lang.String arg0)
		{
			setDefaultValue_mid13.CallVoid (this, arg0);
		}

		public int getMaxLength ()
		{
			int __ret = getMaxLength_mid14.CallInt (this);
			return __ret;
		}

		public bool getReadOnly ()
		{
			bool __ret = getReadOnly_mid15.CallBoolean (this);
			return __ret;
		}

		public void blur ()
		{
			blur_mid16.CallVoid (this);
		}

		public bool getDisabled ()
		{
			bool __ret = getDisabled_mid17.CallBoolean (this);
			return __ret;
		}

		public void setDisabled (bool arg0)
		{
			// The bool passes straight through as the "Z" argument.
			setDisabled_mid18.CallVoid (this, arg0);
		}

		public java.lang.String getAccessKey ()
		{
			java.lang.String __ret = new java.lang.String(getAccessKey_mid19.CallObject (this));
			return __ret;
		}

		public void setAccessKey (java.lang.String arg0)
		{
			setAccessKey_mid20.CallVoid (this, arg0);
		}

		public void setTabIndex (int arg0)
		{
			// The int passes through unchanged as the "I" argument. No range check happens on the
			// C# side.
			setTabIndex_mid21.CallVoid (this, arg0);
		}

		public java.lang.String getAlign ()
		{
			java.lang.String __ret = new java.lang.String(getAlign_mid22.CallObject (this));
			return __ret;
		}

		public java.lang.String getAlt ()
		{
			java.lang.String __ret = new java.lang.String(getAlt_mid23.CallObject (this));
			return __ret;
		}

		public void setAlign (java.lang.String arg0)
		{
			setAlign_mid24.CallVoid (this, arg0);
		}

		public void setAlt (java.lang.String arg0)
		{
			setAlt_mid25.CallVoid (this, arg0);
		}

		public HTMLFormElement getForm ()
		{
			// The declared return is the HTMLFormElement interface, but the concrete object is
			// always a new HTMLFormElementJNIImpl around the returned reference.
			HTMLFormElementJNIImpl __ret = new HTMLFormElementJNIImpl(getForm_mid26.CallObject (this));
			return __ret;
		}

		public java.lang.String getSrc ()
		{
			java.lang.String __ret = new java.lang.String(getSrc_mid27.CallObject (this));
			return __ret;
		}

		public void setSrc (java.lang.String arg0)
		{
			setSrc_mid28.CallVoid (this, arg0);
		}

		public java.lang.String getUseMap ()
		{
			java.lang.String __ret = new java.lang.String(getUseMap_mid29.CallObject (this));
			return __ret;
		}

		public void setUseMap (java.lang.String arg0)
		{
			setUseMap_mid30.CallVoid (this, arg0);
		}

		public java.lang.String getAccept ()
		{
			java.lang.String __ret = new java.lang.String(getAccept_mid31.CallObject (this));
			return __ret;
		}

		public bool getChecked ()
		{
			bool __ret = getChecked_mid32.CallBoolean (this);
			return __ret;
		}

		public bool getDefaultChecked ()
		{
			bool __ret = getDefaultChecked_mid33.CallBoolean (this);
			return __ret;
		}

		public void setAccept (java.lang.String arg0)
		{
			setAccept_mid34.CallVoid (this, arg0);
		}

		public void setChecked (bool arg0)
		{
			setChecked_mid35.CallVoid (this, arg0);
		}

		public void setDefaultChecked (bool arg0)
		{
			setDefaultChecked_mid36.CallVoid (this, arg0);
		}

		public void setMaxLength (int arg0)
		{
			// As with setTabIndex, the int is forwarded as is, with no check here.
			setMaxLength_mid37.CallVoid (this, arg0);
		}

		public java.lang.String getId ()
		{
			java.lang.String __ret = new java.lang.String(getId_mid38.CallObject (this));
			return __ret;
		}

		public java.lang.String getClassName ()
		{
			java.lang.String __ret = new java.lang.String(getClassName_mid39.CallObject (this));
			return __ret;
		}

		public void setId (java.lang.String arg0)
		{
			setId_mid40.CallVoid (this, arg0);
		}

		public java.lang.String getTitle ()
		{
			java.lang.String __ret = new java.lang.String(getTitle_mid41.CallObject (this));
			return __ret;
		}

		public void setTitle (java.lang.String arg0)
		{
			setTitle_mid42.CallVoid (this, arg0);
		}

		public void setClassName (java.lang.String arg0)
		{
			setClassName_mid43.CallVoid (this, arg0);
		}

		public void setLang (java.lang.String arg0)
		{
			setLang_mid44.CallVoid (this, arg0);
		}

		public void setDir (java.lang.String arg0)
		{
			setDir_mid45.CallVoid (this, arg0);
		}

		public java.lang.String getDir ()
		{
			java.lang.String __ret = new java.lang.String(getDir_mid46.CallObject (this));
			return __ret;
		}

		public java.lang.String getLang ()
		{
			java.lang.String __ret = new java.lang.String(getLang_mid47.CallObject (this));
			return __ret;
		}

		public java.lang.String getAttribute (java.lang.String arg0)
		{
			// Argument-bearing getter: arg0 is passed after the receiver, matching the single
			// parameter in "(Ljava/lang/String;)Ljava/lang/String;".
			java.lang.String __ret = new java.lang.String(getAttribute_mid48.CallObject (this, arg0));
			return __ret;
		}

		public void setAttribute (java.lang.String arg0, java.lang.String arg1)
		{
			setAttribute_mid49.CallVoid (this, arg0, arg1);
		}

		public void removeAttribute (java.lang.String arg0)
		{
			// Removal is forwarded with just the name. The void descriptor means no value reports
			// whether anything was removed.
			removeAttribute_mid50.CallVoid (this, arg0);
		}

		public java.lang.String getAttributeNS (java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.String __ret = new java.lang.String(getAttributeNS_mid51.CallObject (this, arg0, arg1));
			return __ret;
		}

		public Attr getAttributeNode (java.lang.String arg0)
		{
			// Attr results are wrapped in AttrJNIImpl. The same holds for getAttributeNodeNS,
			// removeAttributeNode, setAttributeNode and setAttributeNodeNS.
			AttrJNIImpl __ret = new AttrJNIImpl(getAttributeNode_mid52.CallObject (this, arg0));
			return __ret;
		}

		public Attr getAttributeNodeNS (java.lang.String arg0, java.lang.String arg1)
		{
			AttrJNIImpl __ret = new AttrJNIImpl(getAttributeNodeNS_mid53.CallObject (this, arg0, arg1));
			return __ret;
		}

		public NodeList getElementsByTagName (java.lang.String arg0)
		{
			// NodeList results are wrapped in NodeListJNIImpl, here and in getElementsByTagNameNS
			// and getChildNodes.
			NodeListJNIImpl __ret = new NodeListJNIImpl(getElementsByTagName_mid54.CallObject (this, arg0));
			return __ret;
		}

		public NodeList getElementsByTagNameNS (java.lang.String arg0, java.lang.String arg1)
		{
			NodeListJNIImpl __ret = new NodeListJNIImpl(getElementsByTagNameNS_mid55.CallObject (this, arg0, arg1));
			return __ret;
		}

		public TypeInfo getSchemaTypeInfo ()
		{
			TypeInfoJNIImpl __ret = new TypeInfoJNIImpl(getSchemaTypeInfo_mid56.CallObject (this));
			// TypeInfo result, wrapped as TypeInfoJNIImpl.
			return __ret;
		}

		public java.lang.String getTagName ()
		{
			java.lang.String __ret = new java.lang.String(getTagName_mid57.CallObject (this));
			return __ret;
		}

		public bool hasAttribute (java.lang.String arg0)
		{
			// Boolean answer returned by value through CallBoolean.
			bool __ret = hasAttribute_mid58.CallBoolean (this, arg0);
			return __ret;
		}

		public bool hasAttributeNS (java.lang.String arg0, java.lang.String arg1)
		{
			bool __ret = hasAttributeNS_mid59.CallBoolean (this, arg0, arg1);
			return __ret;
		}

		public void removeAttributeNS (java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid60.CallVoid (this, arg0, arg1);
		}

		public Attr removeAttributeNode (Attr arg0)
		{
			// Passes the caller's Attr as the argument and wraps the returned reference as a new
			// AttrJNIImpl. The returned C# object is therefore never the same instance that was
			// passed in.
			AttrJNIImpl __ret = new AttrJNIImpl(removeAttributeNode_mid61.CallObject (this, arg0));
			return __ret;
		}

		public void setAttributeNS (java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			// Three strings forwarded in descriptor order.
			setAttributeNS_mid62.CallVoid (this, arg0, arg1, arg2);
		}

		public Attr setAttributeNode (Attr arg0)
		{
			AttrJNIImpl __ret = new AttrJNIImpl(setAttributeNode_mid63.CallObject (this, arg0));
			return __ret;
		}

		public Attr setAttributeNodeNS (Attr arg0)
		{
			AttrJNIImpl __ret = new AttrJNIImpl(setAttributeNodeNS_mid64.CallObject (this, arg0));
			return __ret;
		}

		public void setIdAttribute (java.lang.String arg0, bool arg1)
		{
			// A string plus a bool, matching "(Ljava/lang/String;Z)V".
			setIdAttribute_mid65.CallVoid (this, arg0, arg1);
		}

		public void setIdAttributeNS (java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			setIdAttributeNS_mid66.CallVoid (this, arg0, arg1, arg2);
		}

		public void setIdAttributeNode (Attr arg0, bool arg1)
		{
			// An Attr plus a bool, matching "(Lorg/w3c/dom/Attr;Z)V".
			setIdAttributeNode_mid67.CallVoid (this, arg0, arg1);
		}

		public void normalize ()
		{
			normalize_mid68.CallVoid (this);
		}

		public bool isSupported (java.lang.String arg0, java.lang.String arg1)
		{
			bool __ret = isSupported_mid69.CallBoolean (this, arg0, arg1);
			return __ret;
		}

		public NamedNodeMap getAttributes ()
		{
			// Attribute map wrapped as NamedNodeMapJNIImpl.
			NamedNodeMapJNIImpl __ret = new NamedNodeMapJNIImpl(getAttributes_mid70.CallObject (this));
			return __ret;
		}

		public Node removeChild (Node arg0)
		{
			// Node-returning methods always wrap as NodeJNIImpl, whatever the Java node's actual
			// type. This applies to appendChild, cloneNode, insertBefore, replaceChild,
			// getParentNode and the child and sibling getters.
			NodeJNIImpl __ret = new NodeJNIImpl(removeChild_mid71.CallObject (this, arg0));
			return __ret;
		}

		public java.lang.String getLocalName ()
		{
			java.lang.String __ret = new java.lang.String(getLocalName_mid72.CallObject (this));
			return __ret;
		}

		public Node appendChild (Node arg0)
		{
			NodeJNIImpl __ret = new NodeJNIImpl(appendChild_mid73.CallObject (this, arg0));
			return __ret;
		}

		public void setNodeValue (java.lang.String arg0)
		{
			setNodeValue_mid74.CallVoid (this, arg0);
		}

		public Node cloneNode (bool arg0)
		{
			// The bool selects deep or shallow cloning per the DOM cloneNode contract and is
			// passed unchanged.
			NodeJNIImpl __ret = new NodeJNIImpl(cloneNode_mid75.CallObject (this, arg0));
			return __ret;
		}

		public short compareDocumentPosition (Node arg0)
		{
			// Short result returned by value through CallShort, matching the "S" in the
			// descriptor.
			short __ret = compareDocumentPosition_mid76.CallShort (this, arg0);
			return __ret;
		}

		public java.lang.String getBaseURI ()
		{
			java.lang.String __ret = new java.lang.String(getBaseURI_mid77.CallObject (this));
			return __ret;
		}

		public NodeList getChildNodes ()
		{
			NodeListJNIImpl __ret = new NodeListJNIImpl(getChildNodes_mid78.CallObject (this));
			return __ret;
		}

		public java.lang.Object getFeature (java.lang.String arg0, java.lang.String arg1)
		{
			// The result is wrapped as a plain java.lang.Object, since the descriptor only
			// promises Object.
			java.lang.Object __ret = new java.lang.Object(getFeature_mid79.CallObject (this, arg0, arg1));
			return __ret;
		}

		public Node getFirstChild ()
		{
			NodeJNIImpl __ret = new NodeJNIImpl(getFirstChild_mid80.CallObject (this));
			return __ret;
		}

		public Node getLastChild ()
		{
			NodeJNIImpl __ret = new NodeJNIImpl(getLastChild_mid81.CallObject (this));
			return __ret;
		}

		public java.lang.String getNamespaceURI ()
		{
			java.lang.String __ret = new java.lang.String(getNamespaceURI_mid82.CallObject (this));
			return __ret;
		}

		public Node getNextSibling ()
		{
			NodeJNIImpl __ret = new NodeJNIImpl(getNextSibling_mid83.CallObject (this));
			return __ret;
		}

		public java.lang.String getNodeName ()
		{
			java.lang.String __ret = new java.lang.String(getNodeName_mid84.CallObject (this));
			return __ret;
		}

		public short getNodeType ()
		{
			// Node type code returned as a short through CallShort.
			short __ret = getNodeType_mid85.CallShort (this);
			return __ret;
		}

		public java.lang.String getNodeValue ()
		{
			java.lang.String __ret = new java.lang.String(getNodeValue_mid86.CallObject (this));
			return __ret;
		}

		public Document getOwnerDocument ()
		{
			// The owner document is wrapped as DocumentJNIImpl, the only Document-typed result
			// built in this class.
			DocumentJNIImpl __ret = new DocumentJNIImpl(getOwnerDocument_mid87.CallObject (this));
			return __ret;
		}

		public Node getParentNode ()
		{
			NodeJNIImpl __ret = new NodeJNIImpl(getParentNode_mid88.CallObject (this));
			return __ret;
		}

		public java.lang.String getPrefix ()
		{
			java.lang.String __ret = new java.lang.String(getPrefix_mid89.CallObject (this));
			return __ret;
		}

		public Node getPreviousSibling ()
		{
			NodeJNIImpl __ret = new NodeJNIImpl(getPreviousSibling_mid90.CallObject (this));
			return __ret;
		}

		public java.lang.String getTextContent ()
		{
			java.lang.String __ret = new java.lang.String(getTextContent_mid91.CallObject (this));
			return __ret;
		}

		public java.lang.Object getUserData (java.lang.String arg0)
		{
			// User data is looked up by key and wrapped as java.lang.Object.
			java.lang.Object __ret = new java.lang.Object(getUserData_mid92.CallObject (this, arg0));
			return __ret;
		}

		public bool hasAttributes ()
		{
			bool __ret = hasAttributes_mid93.CallBoolean (this);
			return __ret;
		}

		public bool hasChildNodes ()
		{
			bool __ret = hasChildNodes_mid94.CallBoolean (this);
			return __ret;
		}

		public Node insertBefore (Node arg0, Node arg1)
		{
			// Arguments are the new child and then the reference child, the order in which the
			// descriptor lists its two Node parameters.
			NodeJNIImpl __ret = new NodeJNIImpl(insertBefore_mid95.CallObject (this, arg0, arg1));
			return __ret;
		}

		public bool isDefaultNamespace (java.lang.String arg0)
		{
			// Boolean result returned by value.
			bool __ret = isDefaultNamespace_mid96.CallBoolean (this, arg0);
			return __ret;
		}

		public bool isEqualNode (Node arg0)
		{
			bool __ret = isEqualNode_mid97.CallBoolean (this, arg0);
			return __ret;
		}

		public bool isSameNode (Node arg0)
		{
			bool __ret = isSameNode_mid98.CallBoolean (this, arg0);
			return __ret;
		}

		public java.lang.String lookupNamespaceURI (java.lang.String arg0)
		{
			// Namespace lookup by prefix; the result comes back in a new string wrapper.
			java.lang.String __ret = new java.lang.String(lookupNamespaceURI_mid99.CallObject (this, arg0));
			return __ret;
		}

		public java.lang.String lookupPrefix (java.lang.String arg0)
		{
			java.lang.String __ret = new java.lang.String(lookupPrefix_mid100.CallObject (this, arg0));
			return __ret;
		}

		public Node replaceChild (Node arg0, Node arg1)
		{
			// New child first, old child second, per the DOM replaceChild signature. The result is
			// wrapped as NodeJNIImpl.
			NodeJNIImpl __ret = new NodeJNIImpl(replaceChild_mid101.CallObject (this, arg0, arg1));
			return __ret;
		}

		public void setPrefix (java.lang.String arg0)
		{
			setPrefix_mid102.CallVoid (this, arg0);
		}

		public void setTextContent (java.lang.String arg0)
		{
			setTextContent_mid103.CallVoid (this, arg0);
		}

		public java.lang.Object setUserData (java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
		{
			// Three arguments forwarded in order. The value Java returns is wrapped as
			// java.lang.Object.
			java.lang.Object __ret = new java.lang.Object(setUserData_mid104.CallObject (this, arg0, arg1, arg2));
			return __ret;
		}


		/// <summary>
		/// Java class handle for HTMLInputElement. It is set once in the static constructor and
		/// also returned by the JClass property.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;


		/// <summary>
		/// One method handle per forwarded operation, each assigned once in the static constructor.
		/// The numeric suffix follows lookup order and serves only as a unique tag, not as an
		/// index.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getName_mid0;

		private static readonly Caffeine.Jni.JMethod getValue_mid1;

		private static readonly Caffeine.Jni.JMethod setReadOnly_mid2;

		private static readonly Caffeine.Jni.JMethod setName_mid3;

		private static readonly Caffeine.Jni.JMethod getType_mid4;

		private static readonly Caffeine.Jni.JMethod getDefaultValue_mid5;

		private static readonly Caffeine.Jni.JMethod getSize_mid6;

		private static readonly Caffeine.Jni.JMethod setSize_mid7;

		private static readonly Caffeine.Jni.JMethod setValue_mid8;

		private static readonly Caffeine.Jni.JMethod select_mid9;

		private static readonly Caffeine.Jni.JMethod focus_mid10;

		private static readonly Caffeine.Jni.JMethod click_mid11;

		private static readonly Caffeine.Jni.JMethod getTabIndex_mid12;

		private static readonly Caffeine.Jni.JMethod setDefaultValue_mid13;

		private static readonly Caffeine.Jni.JMethod getMaxLength_mid14;

		private static readonly Caffeine.Jni.JMethod getReadOnly_mid15;

		private static readonly Caffeine.Jni.JMethod blur_mid16;

		private static readonly Caffeine.Jni.JMethod getDisabled_mid17;

		private static readonly Caffeine.Jni.JMethod setDisabled_mid18;

		private static readonly Caffeine.Jni.JMethod getAccessKey_mid19;

		private static readonly Caffeine.Jni.JMethod setAccessKey_mid20;

		private static readonly Caffeine.Jni.JMethod setTabIndex_mid21;

		private static readonly Caffeine.Jni.JMethod getAlign_mid22;

		private static readonly Caffeine.Jni.JMethod getAlt_mid23;

		private static readonly Caffeine.Jni.JMethod setAlign_mid24;

		private static readonly Caffeine.Jni.JMethod setAlt_mid25;

		private static readonly Caffeine.Jni.JMethod getForm_mid26;

		private static readonly Caffeine.Jni.JMethod getSrc_mid27;

		private static readonly Caffeine.Jni.JMethod setSrc_mid28;

		private static readonly Caffeine.Jni.JMethod getUseMap_mid29;

		private static readonly Caffeine.Jni.JMethod setUseMap_mid30;

		private static readonly Caffeine.Jni.JMethod getAccept_mid31;

		private static readonly Caffeine.Jni.JMethod getChecked_mid32;

		private static readonly Caffeine.Jni.JMethod getDefaultChecked_mid33;

		private static readonly Caffeine.Jni.JMethod setAccept_mid34;

		private static readonly Caffeine.Jni.JMethod setChecked_mid35;

		private static readonly Caffeine.Jni.JMethod setDefaultChecked_mid36;

		private static readonly Caffeine.Jni.JMethod setMaxLength_mid37;

		private static readonly Caffeine.Jni.JMethod getId_mid38;

		private static readonly Caffeine.Jni.JMethod getClassName_mid39;

		private static readonly Caffeine.Jni.JMethod setId_mid40;

		private static readonly Caffeine.Jni.JMethod getTitle_mid41;

		private static readonly Caffeine.Jni.JMethod setTitle_mid42;

		private static readonly Caffeine.Jni.JMethod setClassName_mid43;

		private static readonly Caffeine.Jni.JMethod setLang_mid44;

		private static readonly Caffeine.Jni.JMethod setDir_mid45;

		private static readonly Caffeine.Jni.JMethod getDir_mid46;

		private static readonly Caffeine.Jni.JMethod getLang_mid47;

		private static readonly Caffeine.Jni.JMethod getAttribute_mid48;

		private static readonly Caffeine.Jni.JMethod setAttribute_mid49;

		private static readonly Caffeine.Jni.JMethod removeAttribute_mid50;

		private static readonly Caffeine.Jni.JMethod getAttributeNS_mid51;

		private static readonly Caffeine.Jni.JMethod getAttributeNode_mid52;

		private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid53;

		private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid54;

		private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid55;

		private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid56;

		private static readonly Caffeine.Jni.JMethod getTagName_mid57;

		private static readonly Caffeine.Jni.JMethod hasAttribute_mid58;

		private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid59;

		private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid60;

		private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid61;

		private static readonly Caffeine.Jni.JMethod setAttributeNS_mid62;

		private static readonly Caffeine.Jni.JMethod setAttributeNode_mid63;

		private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid64;

		private static readonly Caffeine.Jni.JMethod setIdAttribute_mid65;

		private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid66;

		private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid67;

		private static readonly Caffeine.Jni.JMethod normalize_mid68;

		private static readonly Caffeine.Jni.JMethod isSupported_mid69;

		private static readonly Caffeine.Jni.JMethod getAttributes_mid70;

		private static readonly Caffeine.Jni.JMethod removeChild_mid71;

		private static readonly Caffeine.Jni.JMethod getLocalName_mid72;

		private static readonly Caffeine.Jni.JMethod appendChild_mid73;

		private static readonly Caffeine.Jni.JMethod setNodeValue_mid74;

		private static readonly Caffeine.Jni.JMethod cloneNode_mid75;

		private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid76;

		private static readonly Caffeine.Jni.JMethod getBaseURI_mid77;

		private static readonly Caffeine.Jni.JMethod getChildNodes_mid78;

		private static readonly Caffeine.Jni.JMethod getFeature_mid79;

		private static readonly Caffeine.Jni.JMethod getFirstChild_mid80;

		private static readonly Caffeine.Jni.JMethod getLastChild_mid81;

		private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid82;

		private static readonly Caffeine.Jni.JMethod getNextSibling_mid83;

		private static readonly Caffeine.Jni.JMethod getNodeName_mid84;

		private static readonly Caffeine.Jni.JMethod getNodeType_mid85;

		private static readonly Caffeine.Jni.JMethod getNodeValue_mid86;

		private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid87;

		private static readonly Caffeine.Jni.JMethod getParentNode_mid88;

		private static readonly Caffeine.Jni.JMethod getPrefix_mid89;

		private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid90;

		private static readonly Caffeine.Jni.JMethod getTextContent_mid91;

		private static readonly Caffeine.Jni.JMethod getUserData_mid92;

		private static readonly Caffeine.Jni.JMethod hasAttributes_mid93;

		private static readonly Caffeine.Jni.JMethod hasChildNodes_mid94;

		private static readonly Caffeine.Jni.JMethod insertBefore_mid95;

		private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid96;

		private static readonly Caffeine.Jni.JMethod isEqualNode_mid97;

		private static readonly Caffeine.Jni.JMethod isSameNode_mid98;

		private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid99;

		private static readonly Caffeine.Jni.JMethod lookupPrefix_mid100;

		private static readonly Caffeine.Jni.JMethod replaceChild_mid101;

		private static readonly Caffeine.Jni.JMethod setPrefix_mid102;

		private static readonly Caffeine.Jni.JMethod setTextContent_mid103;

		/// <summary>
		/// Last handle. Every field in this run is read-only after type initialization, so all
		/// instances share them without per-object setup.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod setUserData_mid104;


	}

}
