/*
 * Lets C# code drive a Java HTML table element through JNI by implementing HTMLTableElement and
 * forwarding each call to the Java side. When the type is first initialized it resolves the Java
 * interface once and looks up a method handle for each wrapped method by name and JNI descriptor.
 * Those handles are cached in static fields that all instances share. Each instance method passes
 * the wrapped Java reference as the receiver to its matching handle, with its arguments in
 * descriptor order. Object results come back as raw references and are wrapped in a new C# wrapper
 * chosen from the descriptor's return type, while boolean and short results are returned as they
 * are.
 */
namespace org.w3c.dom.html
{
	/// <summary>
	/// JNI implementation of <see cref="HTMLTableElement"/>.
	/// </summary>
	public sealed class HTMLTableElementJNIImpl : java.lang.Object, HTMLTableElement
	{
		/// <summary>
		/// Resolved first because C# runs static field initializers in textual order, and every
		/// handle below is looked up on this class. Placed after them, those lookups would see
		/// null. If this or any later lookup throws, the runtime raises a
		/// TypeInitializationException, and the type stays unusable for the life of the application
		/// domain.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLTableElement");
		/// <summary>
		/// Each handle pairs a Java method name with its JNI descriptor: parameter types in
		/// parentheses, then the return type. "()Ljava/lang/String;" means no parameters and a
		/// java.lang.String result, so getWidth calls CallObject with only the receiver.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getWidth_mid0 = clazz.GetMethod("getWidth", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getBorder_mid1 = clazz.GetMethod("getBorder", "()Ljava/lang/String;");
		/// <summary>
		/// A trailing V marks a void return, which is why the setters use CallVoid. The single
		/// L...; parameter is the string that is forwarded as arg0.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod setBorder_mid2 = clazz.GetMethod("setBorder", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setFrame_mid3 = clazz.GetMethod("setFrame", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod getFrame_mid4 = clazz.GetMethod("getFrame", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod setWidth_mid5 = clazz.GetMethod("setWidth", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod getCellSpacing_mid6 = clazz.GetMethod("getCellSpacing", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod setCellSpacing_mid7 = clazz.GetMethod("setCellSpacing", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod getRules_mid8 = clazz.GetMethod("getRules", "()Ljava/lang/String;");
		/// <summary>
		/// "(I)V" takes one Java int. A C# int is also 32 bits wide, so deleteRow passes its index
		/// through with no conversion.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod deleteRow_mid9 = clazz.GetMethod("deleteRow", "(I)V");
		/// <summary>
		/// The declared return type here is the general HTMLElement, and that is the type insertRow
		/// wraps its result as.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod insertRow_mid10 = clazz.GetMethod("insertRow", "(I)Lorg/w3c/dom/html/HTMLElement;");
		private static readonly Caffeine.Jni.JMethod getRows_mid11 = clazz.GetMethod("getRows", "()Lorg/w3c/dom/html/HTMLCollection;");
		private static readonly Caffeine.Jni.JMethod getAlign_mid12 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod setAlign_mid13 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod getBgColor_mid14 = clazz.GetMethod("getBgColor", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod setBgColor_mid15 = clazz.GetMethod("setBgColor", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod createCaption_mid16 = clazz.GetMethod("createCaption", "()Lorg/w3c/dom/html/HTMLElement;");
		private static readonly Caffeine.Jni.JMethod createTFoot_mid17 = clazz.GetMethod("createTFoot", "()Lorg/w3c/dom/html/HTMLElement;");
		private static readonly Caffeine.Jni.JMethod createTHead_mid18 = clazz.GetMethod("createTHead", "()Lorg/w3c/dom/html/HTMLElement;");
		private static readonly Caffeine.Jni.JMethod deleteCaption_mid19 = clazz.GetMethod("deleteCaption", "()V");
		private static readonly Caffeine.Jni.JMethod deleteTFoot_mid20 = clazz.GetMethod("deleteTFoot", "()V");
		private static readonly Caffeine.Jni.JMethod deleteTHead_mid21 = clazz.GetMethod("deleteTHead", "()V");
		/// <summary>
		/// Unlike createCaption, this descriptor declares the specific caption type, so getCaption
		/// can return the narrower wrapper.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getCaption_mid22 = clazz.GetMethod("getCaption", "()Lorg/w3c/dom/html/HTMLTableCaptionElement;");
		private static readonly Caffeine.Jni.JMethod getCellPadding_mid23 = clazz.GetMethod("getCellPadding", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getSummary_mid24 = clazz.GetMethod("getSummary", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getTBodies_mid25 = clazz.GetMethod("getTBodies", "()Lorg/w3c/dom/html/HTMLCollection;");
		private static readonly Caffeine.Jni.JMethod getTFoot_mid26 = clazz.GetMethod("getTFoot", "()Lorg/w3c/dom/html/HTMLTableSectionElement;");
		private static readonly Caffeine.Jni.JMethod getTHead_mid27 = clazz.GetMethod("getTHead", "()Lorg/w3c/dom/html/HTMLTableSectionElement;");
		private static readonly Caffeine.Jni.JMethod setCaption_mid28 = clazz.GetMethod("setCaption", "(Lorg/w3c/dom/html/HTMLTableCaptionElement;)V");
		private static readonly Caffeine.Jni.JMethod setCellPadding_mid29 = clazz.GetMethod("setCellPadding", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setRules_mid30 = clazz.GetMethod("setRules", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setSummary_mid31 = clazz.GetMethod("setSummary", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setTFoot_mid32 = clazz.GetMethod("setTFoot", "(Lorg/w3c/dom/html/HTMLTableSectionElement;)V");
		private static readonly Caffeine.Jni.JMethod setTHead_mid33 = clazz.GetMethod("setTHead", "(Lorg/w3c/dom/html/HTMLTableSectionElement;)V");
		/// <summary>
		/// From here on the handles cover element-level and node-level methods. They are still
		/// resolved against the same table interface in clazz rather than against a separate
		/// Element or Node class.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getId_mid34 = clazz.GetMethod("getId", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getClassName_mid35 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod setId_mid36 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod getTitle_mid37 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod setTitle_mid38 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setClassName_mid39 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setLang_mid40 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setDir_mid41 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod getDir_mid42 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getLang_mid43 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
		/// <summary>
		/// Takes one string and returns one string, so both the argument and the result cross the
		/// boundary as java.lang.String references.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getAttribute_mid44 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod setAttribute_mid45 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod removeAttribute_mid46 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod getAttributeNS_mid47 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getAttributeNode_mid48 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
		private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid49 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
		private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid50 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
		private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid51 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
		private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid52 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
		private static readonly Caffeine.Jni.JMethod getTagName_mid53 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod hasAttribute_mid54 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
		private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid55 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
		private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid56 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid57 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		private static readonly Caffeine.Jni.JMethod setAttributeNS_mid58 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setAttributeNode_mid59 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid60 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		/// <summary>
		/// The Z after the string is a Java boolean. The C# bool passed to CallVoid must fill that
		/// slot, in that position.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod setIdAttribute_mid61 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
		private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid62 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
		private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid63 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
		private static readonly Caffeine.Jni.JMethod normalize_mid64 = clazz.GetMethod("normalize", "()V");
		private static readonly Caffeine.Jni.JMethod isSupported_mid65 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
		private static readonly Caffeine.Jni.JMethod getAttributes_mid66 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
		private static readonly Caffeine.Jni.JMethod removeChild_mid67 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod getLocalName_mid68 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod appendChild_mid69 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod setNodeValue_mid70 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod cloneNode_mid71 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
		/// <summary>
		/// An S return is a Java short, which is read with CallShort into a 16-bit C# short of the
		/// same range.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid72 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
		private static readonly Caffeine.Jni.JMethod getBaseURI_mid73 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getChildNodes_mid74 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
		/// <summary>
		/// Returns plain java/lang/Object, so getFeature can only wrap the result as a generic
		/// java.lang.Object.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getFeature_mid75 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
		private static readonly Caffeine.Jni.JMethod getFirstChild_mid76 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod getLastChild_mid77 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid78 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getNextSibling_mid79 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod getNodeName_mid80 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getNodeType_mid81 = clazz.GetMethod("getNodeType", "()S");
		private static readonly Caffeine.Jni.JMethod getNodeValue_mid82 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid83 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
		private static readonly Caffeine.Jni.JMethod getParentNode_mid84 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod getPrefix_mid85 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid86 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod getTextContent_mid87 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod getUserData_mid88 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
		private static readonly Caffeine.Jni.JMethod hasAttributes_mid89 = clazz.GetMethod("hasAttributes", "()Z");
		private static readonly Caffeine.Jni.JMethod hasChildNodes_mid90 = clazz.GetMethod("hasChildNodes", "()Z");
		private static readonly Caffeine.Jni.JMethod insertBefore_mid91 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid92 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
		private static readonly Caffeine.Jni.JMethod isEqualNode_mid93 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
		private static readonly Caffeine.Jni.JMethod isSameNode_mid94 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
		private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid95 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod lookupPrefix_mid96 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly Caffeine.Jni.JMethod replaceChild_mid97 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		private static readonly Caffeine.Jni.JMethod setPrefix_mid98 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
		private static readonly Caffeine.Jni.JMethod setTextContent_mid99 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
		/// <summary>
		/// Three parameters (a string key, an object and a handler) and an object result. They must
		/// be passed in exactly this order.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod setUserData_mid100 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");

		/// <summary>
		/// Creates a new JNI object reference.
		/// </summary>
		/// <param name="other">the other object</param>
		public HTMLTableElementJNIImpl(Caffeine.Jni.JObject other) : base(other) { }

		/// <returns>the <see cref="Caffeine.Jni.JClass"/> of this class</returns>
		public static Caffeine.Jni.JClass JClass
		{
			// Hands back the cached class resolved at type initialization, so reading this
			// property never repeats the lookup.
			get { return clazz; }
		}


		/// <summary>
		/// Returns new <see cref="java.lang.String"/> wrapped in a <see cref="Caffeine.Jni.JObject"/>.
		/// </summary>
		/// <returns>the returned object</returns>
		public java.lang.String getWidth()
		{
			// CallObject runs the Java getter with this instance as the receiver. The raw
			// reference it returns is wrapped in a fresh java.lang.String, so each call yields a
			// new C# object.
			var ret__ = new java.lang.String(getWidth_mid0.CallObject(this));
			return ret__;
		}


		/// <summary>
		/// Returns new <see cref="java.lang.String"/> wrapped in a <see cref="Caffeine.Jni.JObject"/>.
		/// </summary>
		/// <returns>the returned object</returns>
		public java.lang.String getBorder()
		{
			// As with getWidth, the result is created with new, so it is never a C# null, whatever
			// the Java call produced.
			var ret__ = new java.lang.String(getBorder_mid1.CallObject(this));
			return ret__;
		}


		/// <summary>
		/// Forwards the border value to the Java setter. No state is kept on the C# side, so a
		/// later getBorder reads straight from Java.
		/// </summary>
		public void setBorder(java.lang.String arg0)
		{
			// The argument becomes the only parameter of the "(Ljava/lang/String;)V" handle.
			// Nothing is returned, so CallVoid is used and no result is wrapped.
			setBorder_mid2.CallVoid(this, arg0);
		}


		public void setFrame(java.lang.String arg0)
		{
			// Same single-string void call as setBorder, aimed at the frame handle.
			setFrame_mid3.CallVoid(this, arg0);
		}


		/// <returns>string.</returns>
		public java.lang.String getFrame()
		{
			// Reads the frame value back through its own handle. It pairs with setFrame only
			// through the Java object's state.
			var ret__ = new java.lang.String(getFrame_mid4.CallObject(this));
			return ret__;
		}


		public void setWidth(java.lang.String arg0)
		{
			// Width is passed as a java.lang.String, not a number, because the descriptor declares
			// a string parameter.
			setWidth_mid5.CallVoid(this, arg0);
		}


		/// <returns>string.</returns>
		public java.lang.String getCellSpacing()
		{
			// Cell spacing also comes back as a string wrapper rather than a numeric type, as its
			// descriptor dictates.
			var ret__ = new java.lang.String(getCellSpacing_mid6.CallObject(this));
			return ret__;
		}


		public void setCellSpacing(java.lang.String arg0)
		{
			// Writes the spacing string through. Any validation of the value happens on the Java
			// side, if anywhere.
			setCellSpacing_mid7.CallVoid(this, arg0);
		}


		/// <returns>string.</returns>
		public java.lang.String getRules()
		{
			var ret__ = new java.lang.String(getRules_mid8.CallObject(this));
			return ret__;
		}


		public void deleteRow(int arg0)
		{
			// Passes the row index straight to Java. Whatever the Java method does with an index
			// it rejects surfaces through CallVoid, not through checks here.
			deleteRow_mid9.CallVoid(this, arg0);
		}


		/// <param name="arg0">int.</param>
		/// <returns>Element.</returns>
		public org.w3c.dom.html.HTMLElement insertRow(int arg0)
		{
			// The new row comes back typed by the descriptor as HTMLElement, so it is wrapped in
			// HTMLElementJNIImpl. The wrapper type follows the declared return type, not the
			// runtime class of the row.
			var ret__ = new org.w3c.dom.html.HTMLElementJNIImpl(insertRow_mid10.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>collection.</returns>
		public org.w3c.dom.html.HTMLCollection getRows()
		{
			// The rows collection is wrapped in HTMLCollectionJNIImpl, so further reads on it go
			// back through JNI rather than through a C# copy.
			var ret__ = new org.w3c.dom.html.HTMLCollectionJNIImpl(getRows_mid11.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getAlign()
		{
			// Alignment is read as a string through its own cached handle.
			var ret__ = new java.lang.String(getAlign_mid12.CallObject(this));
			return ret__;
		}


		public void setAlign(java.lang.String arg0)
		{
			// Single-string void call to the align setter.
			setAlign_mid13.CallVoid(this, arg0);
		}


		/// <returns>string.</returns>
		public java.lang.String getBgColor()
		{
			// Background color is returned as a string wrapper, with no parsing on the C# side.
			var ret__ = new java.lang.String(getBgColor_mid14.CallObject(this));
			return ret__;
		}


		public void setBgColor(java.lang.String arg0)
		{
			// Passes the color string to Java unchanged.
			setBgColor_mid15.CallVoid(this, arg0);
		}


		/// <returns>Element.</returns>
		public org.w3c.dom.html.HTMLElement createCaption()
		{
			// Like insertRow, this returns only the general HTMLElement wrapper, even though the
			// element it yields is a caption.
			var ret__ = new org.w3c.dom.html.HTMLElementJNIImpl(createCaption_mid16.CallObject(this));
			return ret__;
		}


		/// <returns>Element.</returns>
		public org.w3c.dom.html.HTMLElement createTFoot()
		{
			// Same general HTMLElement wrapping as createCaption, here for the footer section.
			var ret__ = new org.w3c.dom.html.HTMLElementJNIImpl(createTFoot_mid17.CallObject(this));
			return ret__;
		}


		/// <returns>Element.</returns>
		public org.w3c.dom.html.HTMLElement createTHead()
		{
			// Same general HTMLElement wrapping as createCaption, here for the header section.
			var ret__ = new org.w3c.dom.html.HTMLElementJNIImpl(createTHead_mid18.CallObject(this));
			return ret__;
		}


		public void deleteCaption()
		{
			// A "()V" handle, so only the receiver is passed and nothing is returned.
			deleteCaption_mid19.CallVoid(this);
		}


		public void deleteTFoot()
		{
			// Receiver-only void call to the footer deletion method.
			deleteTFoot_mid20.CallVoid(this);
		}


		public void deleteTHead()
		{
			// Receiver-only void call to the header deletion method.
			deleteTHead_mid21.CallVoid(this);
		}


		/// <returns>Element.</returns>
		public org.w3c.dom.html.HTMLTableCaptionElement getCaption()
		{
			// Wraps the result in the caption-specific wrapper that the getCaption descriptor
			// allows, unlike the general wrapper that createCaption returns.
			var ret__ = new org.w3c.dom.html.HTMLTableCaptionElementJNIImpl(getCaption_mid22.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getCellPadding()
		{
			// Padding is returned as a string, just like cell spacing.
			var ret__ = new java.lang.String(getCellPadding_mid23.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getSummary()
		{
			// The summary text comes back as a new string wrapper on each call.
			var ret__ = new java.lang.String(getSummary_mid24.CallObject(this));
			return ret__;
		}


		/// <returns>collection.</returns>
		public org.w3c.dom.html.HTMLCollection getTBodies()
		{
			// Table bodies come back as another live HTMLCollectionJNIImpl, separate from the one
			// getRows returns.
			var ret__ = new org.w3c.dom.html.HTMLCollectionJNIImpl(getTBodies_mid25.CallObject(this));
			return ret__;
		}


		/// <returns>Element.</returns>
		public org.w3c.dom.html.HTMLTableSectionElement getTFoot()
		{
			// The footer is wrapped as an HTMLTableSectionElement, matching its descriptor.
			var ret__ = new org.w3c.dom.html.HTMLTableSectionElementJNIImpl(getTFoot_mid26.CallObject(this));
			return ret__;
		}


		/// <returns>Element.</returns>
		public org.w3c.dom.html.HTMLTableSectionElement getTHead()
		{
			// The header uses the same section wrapper type as getTFoot.
			var ret__ = new org.w3c.dom.html.HTMLTableSectionElementJNIImpl(getTHead_mid27.CallObject(this));
			return ret__;
		}


		public void setCaption(org.w3c.dom.html.HTMLTableCaptionElement arg0)
		{
			// The C# caption object is handed to CallVoid as it is. Turning it into the Java
			// reference the descriptor expects is left to CallVoid.
			setCaption_mid28.CallVoid(this, arg0);
		}


		public void setCellPadding(java.lang.String arg0)
		{
			// Single-string void call to the padding setter.
			setCellPadding_mid29.CallVoid(this, arg0);
		}


		public void setRules(java.lang.String arg0)
		{
			// Forwards the rules string to Java unchanged.
			setRules_mid30.CallVoid(this, arg0);
		}


		public void setSummary(java.lang.String arg0)
		{
			// Forwards the summary string to Java unchanged.
			setSummary_mid31.CallVoid(this, arg0);
		}


		public void setTFoot(org.w3c.dom.html.HTMLTableSectionElement arg0)
		{
			// The section object is passed through to CallVoid, just as setCaption passes its
			// caption.
			setTFoot_mid32.CallVoid(this, arg0);
		}


		public void setTHead(org.w3c.dom.html.HTMLTableSectionElement arg0)
		{
			// Same pass-through as setTFoot, here for the header section.
			setTHead_mid33.CallVoid(this, arg0);
		}


		/// <returns>string.</returns>
		public java.lang.String getId()
		{
			// Element-level attributes such as id are reached through the same clazz handles as
			// the table-specific ones.
			var ret__ = new java.lang.String(getId_mid34.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getClassName()
		{
			var ret__ = new java.lang.String(getClassName_mid35.CallObject(this));
			return ret__;
		}


		public void setId(java.lang.String arg0)
		{
			// Single-string void call to the id setter.
			setId_mid36.CallVoid(this, arg0);
		}


		/// <returns>string.</returns>
		public java.lang.String getTitle()
		{
			// Reads the title as a new string wrapper.
			var ret__ = new java.lang.String(getTitle_mid37.CallObject(this));
			return ret__;
		}


		public void setTitle(java.lang.String arg0)
		{
			// Forwards the title string to Java unchanged.
			setTitle_mid38.CallVoid(this, arg0);
		}


		public void setClassName(java.lang.String arg0)
		{
			// Forwards the class name string to Java unchanged.
			setClassName_mid39.CallVoid(this, arg0);
		}


		public void setLang(java.lang.String arg0)
		{
			// Forwards the language string to Java unchanged.
			setLang_mid40.CallVoid(this, arg0);
		}


		public void setDir(java.lang.String arg0)
		{
			// Forwards the direction string to Java unchanged.
			setDir_mid41.CallVoid(this, arg0);
		}


		/// <returns>string.</returns>
		public java.lang.String getDir()
		{
			// Reads the direction value back as a string wrapper.
			var ret__ = new java.lang.String(getDir_mid42.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getLang()
		{
			// Reads the language value back as a string wrapper.
			var ret__ = new java.lang.String(getLang_mid43.CallObject(this));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <returns>string.</returns>
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			// The attribute name goes in and the value comes back wrapped in a new
			// java.lang.String.
			var ret__ = new java.lang.String(getAttribute_mid44.CallObject(this, arg0));
			return ret__;
		}


		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			// The name and value are passed in descriptor order. Swapping arg0 and arg1 would set
			// an attribute named after the value.
			setAttribute_mid45.CallVoid(this, arg0, arg1);
		}


		/// <param name="arg0">java.lang.String.</param>
		public void removeAttribute(java.lang.String arg0)
		{
			// Single-string void call that passes the attribute name.
			removeAttribute_mid46.CallVoid(this, arg0);
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <param name="arg1">java.lang.String.</param>
		/// <returns>string.</returns>
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			// Two strings are passed in order, namespace first and then local name, as the DOM
			// method defines.
			var ret__ = new java.lang.String(getAttributeNS_mid47.CallObject(this, arg0, arg1));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <returns>Attr.</returns>
		public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
		{
			// The attribute node is wrapped in AttrJNIImpl, the Attr implementation used
			// throughout this class.
			var ret__ = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid48.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>Attr.</returns>
		public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			// The namespaced form of getAttributeNode, with both strings forwarded in order.
			var ret__ = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid49.CallObject(this, arg0, arg1));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <returns>list.</returns>
		public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
		{
			// The matching elements come back wrapped in NodeListJNIImpl.
			var ret__ = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid50.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>list.</returns>
		public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			// The namespaced lookup passes the namespace and the local name, in that order.
			var ret__ = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid51.CallObject(this, arg0, arg1));
			return ret__;
		}


		/// <returns>TypeInfo.</returns>
		public org.w3c.dom.TypeInfo getSchemaTypeInfo()
		{
			// The schema type information is wrapped in TypeInfoJNIImpl.
			var ret__ = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid52.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getTagName()
		{
			// Reads the tag name through its own handle, separate from getNodeName.
			var ret__ = new java.lang.String(getTagName_mid53.CallObject(this));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <returns>boolean.</returns>
		public bool hasAttribute(java.lang.String arg0)
		{
			// CallBoolean returns a C# bool directly, so boolean results need no wrapper object.
			var ret__ = hasAttribute_mid54.CallBoolean(this, arg0);
			return ret__;
		}


		/// <returns>boolean.</returns>
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			// The namespaced presence test, with two strings and a boolean result.
			var ret__ = hasAttributeNS_mid55.CallBoolean(this, arg0, arg1);
			return ret__;
		}


		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			// Two-string void call for removing a namespaced attribute.
			removeAttributeNS_mid56.CallVoid(this, arg0, arg1);
		}


		/// <returns>Attr.</returns>
		public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
		{
			// The node that was removed is wrapped in AttrJNIImpl, just like the lookup results.
			var ret__ = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid57.CallObject(this, arg0));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <param name="arg1">java.lang.String.</param>
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			// Passes three strings in the order namespace, qualified name and value, matching the
			// descriptor's three L...; parameters.
			setAttributeNS_mid58.CallVoid(this, arg0, arg1, arg2);
		}


		/// <returns>Attr.</returns>
		public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
		{
			// The Attr result is wrapped in a new AttrJNIImpl.
			var ret__ = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid59.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>Attr.</returns>
		public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
		{
			// The namespaced counterpart of setAttributeNode, with the same wrapping.
			var ret__ = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid60.CallObject(this, arg0));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <param name="arg1">boolean.</param>
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			// The C# bool fills the Java boolean Z slot that follows the attribute name.
			setIdAttribute_mid61.CallVoid(this, arg0, arg1);
		}


		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			// Two strings, then the boolean flag, in the order the descriptor lists them.
			setIdAttributeNS_mid62.CallVoid(this, arg0, arg1, arg2);
		}


		public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
		{
			// The Attr object and the flag are passed in descriptor order.
			setIdAttributeNode_mid63.CallVoid(this, arg0, arg1);
		}


		public void normalize()
		{
			// Receiver-only void call.
			normalize_mid64.CallVoid(this);
		}


		/// <returns>boolean.</returns>
		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			// Returns the Java boolean directly through CallBoolean.
			var ret__ = isSupported_mid65.CallBoolean(this, arg0, arg1);
			return ret__;
		}


		/// <returns>map.</returns>
		public org.w3c.dom.NamedNodeMap getAttributes()
		{
			// The attribute map is wrapped in NamedNodeMapJNIImpl.
			var ret__ = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid66.CallObject(this));
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
		{
			// The removed child is wrapped as a generic NodeJNIImpl, whatever kind of node it is.
			var ret__ = new org.w3c.dom.NodeJNIImpl(removeChild_mid67.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getLocalName()
		{
			// Local name is read as a string wrapper.
			var ret__ = new java.lang.String(getLocalName_mid68.CallObject(this));
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
		{
			// The appended child comes back through the general Node wrapper.
			var ret__ = new org.w3c.dom.NodeJNIImpl(appendChild_mid69.CallObject(this, arg0));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		public void setNodeValue(java.lang.String arg0)
		{
			// Single-string void call to the node value setter.
			setNodeValue_mid70.CallVoid(this, arg0);
		}


		/// <param name="arg0">boolean.</param>
		/// <returns>Node.</returns>
		public org.w3c.dom.Node cloneNode(bool arg0)
		{
			// The bool is the DOM deep flag. The clone comes back only as a general NodeJNIImpl,
			// so table methods are not available on it through this wrapper.
			var ret__ = new org.w3c.dom.NodeJNIImpl(cloneNode_mid71.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>short.</returns>
		public short compareDocumentPosition(org.w3c.dom.Node arg0)
		{
			// The short is the DOM position bitmask. For example, a node inside this one and after
			// it gives DOCUMENT_POSITION_CONTAINED_BY 16 plus DOCUMENT_POSITION_FOLLOWING 4, which
			// is 20.
			var ret__ = compareDocumentPosition_mid72.CallShort(this, arg0);
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getBaseURI()
		{
			// Reads the base URI as a string wrapper.
			var ret__ = new java.lang.String(getBaseURI_mid73.CallObject(this));
			return ret__;
		}


		/// <returns>list.</returns>
		public org.w3c.dom.NodeList getChildNodes()
		{
			// Child nodes are returned as a NodeListJNIImpl.
			var ret__ = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid74.CallObject(this));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <param name="arg1">java.lang.String.</param>
		/// <returns>Object.</returns>
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			// The feature object is wrapped as a plain java.lang.Object, because the descriptor
			// gives no narrower type.
			var ret__ = new java.lang.Object(getFeature_mid75.CallObject(this, arg0, arg1));
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node getFirstChild()
		{
			// The first child is returned through the general node wrapper.
			var ret__ = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid76.CallObject(this));
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node getLastChild()
		{
			// The last child is returned through the general node wrapper.
			var ret__ = new org.w3c.dom.NodeJNIImpl(getLastChild_mid77.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getNamespaceURI()
		{
			// Reads the namespace URI as a string wrapper.
			var ret__ = new java.lang.String(getNamespaceURI_mid78.CallObject(this));
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node getNextSibling()
		{
			// The next sibling is returned through the general node wrapper.
			var ret__ = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid79.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getNodeName()
		{
			// Reads the node name as a string wrapper.
			var ret__ = new java.lang.String(getNodeName_mid80.CallObject(this));
			return ret__;
		}


		/// <returns>short.</returns>
		public short getNodeType()
		{
			// Returns the DOM node type code as a short. For an element this is ELEMENT_NODE,
			// which is 1.
			var ret__ = getNodeType_mid81.CallShort(this);
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getNodeValue()
		{
			// Reads the node value as a string wrapper.
			var ret__ = new java.lang.String(getNodeValue_mid82.CallObject(this));
			return ret__;
		}


		/// <returns>document.</returns>
		public org.w3c.dom.Document getOwnerDocument()
		{
			// The owning document is wrapped in DocumentJNIImpl.
			var ret__ = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid83.CallObject(this));
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node getParentNode()
		{
			// The parent node is returned through the general node wrapper.
			var ret__ = new org.w3c.dom.NodeJNIImpl(getParentNode_mid84.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getPrefix()
		{
			// Reads the namespace prefix as a string wrapper.
			var ret__ = new java.lang.String(getPrefix_mid85.CallObject(this));
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node getPreviousSibling()
		{
			// The previous sibling is returned through the general node wrapper.
			var ret__ = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid86.CallObject(this));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String getTextContent()
		{
			// Reads the text content as a string wrapper.
			var ret__ = new java.lang.String(getTextContent_mid87.CallObject(this));
			return ret__;
		}


		/// <returns>Object.</returns>
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			// The user data stored under the key comes back as a generic Object wrapper.
			var ret__ = new java.lang.Object(getUserData_mid88.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>boolean.</returns>
		public bool hasAttributes()
		{
			// Returns the Java boolean directly through CallBoolean.
			var ret__ = hasAttributes_mid89.CallBoolean(this);
			return ret__;
		}


		/// <returns>boolean.</returns>
		public bool hasChildNodes()
		{
			// Returns the Java boolean directly through CallBoolean.
			var ret__ = hasChildNodes_mid90.CallBoolean(this);
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			// Argument order matters: the new child comes first and the reference child second, as
			// in the DOM method.
			var ret__ = new org.w3c.dom.NodeJNIImpl(insertBefore_mid91.CallObject(this, arg0, arg1));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <returns>boolean.</returns>
		public bool isDefaultNamespace(java.lang.String arg0)
		{
			// Passes one string and returns the boolean directly.
			var ret__ = isDefaultNamespace_mid92.CallBoolean(this, arg0);
			return ret__;
		}


		/// <returns>boolean.</returns>
		public bool isEqualNode(org.w3c.dom.Node arg0)
		{
			// Passes the other node and returns the boolean directly.
			var ret__ = isEqualNode_mid93.CallBoolean(this, arg0);
			return ret__;
		}


		/// <returns>boolean.</returns>
		public bool isSameNode(org.w3c.dom.Node arg0)
		{
			// Passes the other node and returns the boolean directly.
			var ret__ = isSameNode_mid94.CallBoolean(this, arg0);
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		/// <returns>string.</returns>
		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			// Passes the prefix and wraps the resulting namespace URI in a new string wrapper.
			var ret__ = new java.lang.String(lookupNamespaceURI_mid95.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>string.</returns>
		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			// Passes the namespace URI and wraps the resulting prefix in a new string wrapper.
			var ret__ = new java.lang.String(lookupPrefix_mid96.CallObject(this, arg0));
			return ret__;
		}


		/// <returns>Node.</returns>
		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			// The new child comes first and the old child second. The DOM method returns the node
			// that was replaced, wrapped here as a general NodeJNIImpl.
			var ret__ = new org.w3c.dom.NodeJNIImpl(replaceChild_mid97.CallObject(this, arg0, arg1));
			return ret__;
		}


		/// <param name="arg0">java.lang.String.</param>
		public void setPrefix(java.lang.String arg0)
		{
			// Single-string void call to the prefix setter.
			setPrefix_mid98.CallVoid(this, arg0);
		}


		/// <param name="arg0">java.lang.String.</param>
		public void setTextContent(java.lang.String arg0)
		{
			// Single-string void call to the text content setter.
			setTextContent_mid99.CallVoid(this, arg0);
		}


		/// <returns>Object.</returns>
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
		{
			// Key, data and handler are passed in descriptor order. The DOM method returns the
			// data previously stored under that key, here wrapped as a plain Object.
			var ret__ = new java.lang.Object(setUserData_mid100.CallObject(this, arg0, arg1, arg2));
			return ret__;
		}
	}
}
