/*
 * Exposes a Java HTML paragraph element to C# code by forwarding each DOM call to the Java object
 * over JNI. The static constructor resolves the Java interface once and looks up one method handle
 * per member by name and JNI type descriptor. Each instance method then invokes its cached handle
 * with this object as the receiver. String and object results come back as Java references and are
 * wrapped in a newly constructed C# proxy such as java.lang.String or NodeJNIImpl, while boolean
 * and short results are returned directly. All handles are static and shared by every instance, so
 * the static constructor must complete before any method runs, which the C# runtime ensures.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
	public sealed class HTMLParagraphElementJNIImpl : java.lang.Object, HTMLParagraphElement
	{
		/// <summary>
		/// Handle to the Java type, resolved from its slash-separated internal name. Every method
		/// handle below is looked up through it, including the element and node members as well as
		/// the paragraph's own.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		/// <summary>
		/// Each JMethod field caches one lookup, so a call does not search by name again. The
		/// numeric suffix follows the order in which the static constructor fills the fields. Each
		/// field is readonly, so it is assigned only there.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getAlign_mid0;
		private static readonly Caffeine.Jni.JMethod setAlign_mid1;
		private static readonly Caffeine.Jni.JMethod getId_mid2;
		private static readonly Caffeine.Jni.JMethod getClassName_mid3;
		private static readonly Caffeine.Jni.JMethod setId_mid4;
		private static readonly Caffeine.Jni.JMethod getTitle_mid5;
		private static readonly Caffeine.Jni.JMethod setTitle_mid6;
		private static readonly Caffeine.Jni.JMethod setClassName_mid7;
		private static readonly Caffeine.Jni.JMethod setLang_mid8;
		private static readonly Caffeine.Jni.JMethod setDir_mid9;
		private static readonly Caffeine.Jni.JMethod getDir_mid10;
		private static readonly Caffeine.Jni.JMethod getLang_mid11;
		/// <summary>
		/// Fields from here through setIdAttributeNode_mid31 cover the element attribute and
		/// tag-name members. The fields before them cover the HTML properties align, id, className,
		/// title, lang and dir.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getAttribute_mid12;
		private static readonly Caffeine.Jni.JMethod setAttribute_mid13;
		private static readonly Caffeine.Jni.JMethod removeAttribute_mid14;
		private static readonly Caffeine.Jni.JMethod getAttributeNS_mid15;
		private static readonly Caffeine.Jni.JMethod getAttributeNode_mid16;
		private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid17;
		private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid18;
		private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid19;
		private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid20;
		private static readonly Caffeine.Jni.JMethod getTagName_mid21;
		private static readonly Caffeine.Jni.JMethod hasAttribute_mid22;
		private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid23;
		private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid24;
		private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid25;
		private static readonly Caffeine.Jni.JMethod setAttributeNS_mid26;
		private static readonly Caffeine.Jni.JMethod setAttributeNode_mid27;
		private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid28;
		private static readonly Caffeine.Jni.JMethod setIdAttribute_mid29;
		private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid30;
		private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid31;
		/// <summary>
		/// Fields from here on cover node-level members: tree navigation, child editing,
		/// namespaces, text content and user data.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod normalize_mid32;
		private static readonly Caffeine.Jni.JMethod isSupported_mid33;
		private static readonly Caffeine.Jni.JMethod getAttributes_mid34;
		private static readonly Caffeine.Jni.JMethod removeChild_mid35;
		private static readonly Caffeine.Jni.JMethod getLocalName_mid36;
		private static readonly Caffeine.Jni.JMethod appendChild_mid37;
		private static readonly Caffeine.Jni.JMethod setNodeValue_mid38;
		private static readonly Caffeine.Jni.JMethod cloneNode_mid39;
		private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid40;
		private static readonly Caffeine.Jni.JMethod getBaseURI_mid41;
		private static readonly Caffeine.Jni.JMethod getChildNodes_mid42;
		private static readonly Caffeine.Jni.JMethod getFeature_mid43;
		private static readonly Caffeine.Jni.JMethod getFirstChild_mid44;
		private static readonly Caffeine.Jni.JMethod getLastChild_mid45;
		private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid46;
		private static readonly Caffeine.Jni.JMethod getNextSibling_mid47;
		private static readonly Caffeine.Jni.JMethod getNodeName_mid48;
		private static readonly Caffeine.Jni.JMethod getNodeType_mid49;
		private static readonly Caffeine.Jni.JMethod getNodeValue_mid50;
		private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid51;
		private static readonly Caffeine.Jni.JMethod getParentNode_mid52;
		private static readonly Caffeine.Jni.JMethod getPrefix_mid53;
		private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid54;
		private static readonly Caffeine.Jni.JMethod getTextContent_mid55;
		private static readonly Caffeine.Jni.JMethod getUserData_mid56;
		private static readonly Caffeine.Jni.JMethod hasAttributes_mid57;
		private static readonly Caffeine.Jni.JMethod hasChildNodes_mid58;
		private static readonly Caffeine.Jni.JMethod insertBefore_mid59;
		private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid60;
		private static readonly Caffeine.Jni.JMethod isEqualNode_mid61;
		private static readonly Caffeine.Jni.JMethod isSameNode_mid62;
		private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid63;
		private static readonly Caffeine.Jni.JMethod lookupPrefix_mid64;
		private static readonly Caffeine.Jni.JMethod replaceChild_mid65;
		private static readonly Caffeine.Jni.JMethod setPrefix_mid66;
		private static readonly Caffeine.Jni.JMethod setTextContent_mid67;
		private static readonly Caffeine.Jni.JMethod setUserData_mid68;

		/// <summary>
		/// Runs once, before the type is first used. Each lookup pairs a method name with its JNI
		/// descriptor: the part in parentheses lists the parameter types and the rest is the return
		/// type. For getAttributeNS, "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;"
		/// means two strings in and one string out. For setIdAttribute, "(Ljava/lang/String;Z)V"
		/// means a string and a boolean in and nothing out. Each descriptor must agree with the
		/// Call method used later, for example a V return with CallVoid.
		/// </summary>
		static HTMLParagraphElementJNIImpl()
		{
			// JNI names classes with slashes between package parts, not dots.
			clazz = JClass.ForName("org/w3c/dom/html/HTMLParagraphElement");
			getAlign_mid0 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
			setAlign_mid1 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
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
			// Z is the JNI boolean; the C# bool that setIdAttribute receives is forwarded into
			// this slot.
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
			// S is the JNI short, which is why compareDocumentPosition uses CallShort and returns
			// a C# short.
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
			// The descriptor lists three parameters in the order key, data, handler, plus an
			// Object return, matching the three arguments setUserData forwards.
			setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}

		/// <summary>
		/// Wraps a reference already obtained from the JVM and hands it to the base class; no Java
		/// method is called here. The cached handles are later invoked on this reference, so it is
		/// expected to refer to an object implementing the Java HTMLParagraphElement interface.
		/// </summary>
		public HTMLParagraphElementJNIImpl(JObject other)
			: base(other)
		{
		}


		
		/// <summary>
		/// Gives callers the class handle the static constructor resolved, so they can reuse it
		/// without another lookup by name.
		/// </summary>
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		
		/// <summary>
		/// CallObject returns the Java string reference and a new java.lang.String proxy is built
		/// around it. Two calls therefore produce two distinct C# wrappers, even when they wrap the
		/// same Java string.
		/// </summary>
		public java.lang.String getAlign()
		{
			java.lang.String __result = new java.lang.String(getAlign_mid0.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The argument goes to the Java setter unchanged. The value lives only in the Java object
		/// and nothing is cached here, so a later getAlign reads it back through another JNI call.
		/// </summary>
		public void setAlign(java.lang.String arg0)
		{
			setAlign_mid1.CallVoid(this, arg0);
		}
		
		public java.lang.String getId()
		{
			java.lang.String __result = new java.lang.String(getId_mid2.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The same pattern as getAlign: one call, then one new string wrapper per result.
		/// </summary>
		public java.lang.String getClassName()
		{
			java.lang.String __result = new java.lang.String(getClassName_mid3.CallObject(this));
			return (__result);
		}
		
		public void setId(java.lang.String arg0)
		{
			setId_mid4.CallVoid(this, arg0);
		}
		
		public java.lang.String getTitle()
		{
			java.lang.String __result = new java.lang.String(getTitle_mid5.CallObject(this));
			return (__result);
		}
		
		public void setTitle(java.lang.String arg0)
		{
			setTitle_mid6.CallVoid(this, arg0);
		}
		
		public void setClassName(java.lang.String arg0)
		{
			setClassName_mid7.CallVoid(this, arg0);
		}
		
		public void setLang(java.lang.String arg0)
		{
			setLang_mid8.CallVoid(this, arg0);
		}
		
		public void setDir(java.lang.String arg0)
		{
			setDir_mid9.CallVoid(this, arg0);
		}
		
		public java.lang.String getDir()
		{
			java.lang.String __result = new java.lang.String(getDir_mid10.CallObject(this));
			return (__result);
		}
		
		public java.lang.String getLang()
		{
			java.lang.String __result = new java.lang.String(getLang_mid11.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The attribute name is passed as the single argument after the receiver, matching the
		/// one-string descriptor looked up for getAttribute.
		/// </summary>
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			java.lang.String __result = new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
			return (__result);
		}
		
		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			setAttribute_mid13.CallVoid(this, arg0, arg1);
		}
		
		public void removeAttribute(java.lang.String arg0)
		{
			removeAttribute_mid14.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// The two strings are forwarded in the given order, namespace URI first and local name
		/// second, as the DOM signature defines.
		/// </summary>
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.String __result = new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
			return (__result);
		}
		
		public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
		{
			// The Java Attr reference is wrapped in the concrete AttrJNIImpl proxy and handed back
			// through the Attr interface.
			org.w3c.dom.AttrJNIImpl __result = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
			return (__result);
		}
		
		public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			org.w3c.dom.AttrJNIImpl __result = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
			return (__result);
		}
		
		public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
		{
			// The returned Java NodeList is wrapped in NodeListJNIImpl; its items are reached
			// through that proxy.
			org.w3c.dom.NodeListJNIImpl __result = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
			return (__result);
		}
		
		public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			org.w3c.dom.NodeListJNIImpl __result = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
			return (__result);
		}
		
		/// <summary>
		/// Wrapped in TypeInfoJNIImpl, following the same pattern as the other object results.
		/// </summary>
		public org.w3c.dom.TypeInfo getSchemaTypeInfo()
		{
			org.w3c.dom.TypeInfoJNIImpl __result = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
			return (__result);
		}
		
		public java.lang.String getTagName()
		{
			java.lang.String __result = new java.lang.String(getTagName_mid21.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The Java boolean comes back through CallBoolean with no wrapper, matching the Z return
		/// in its descriptor.
		/// </summary>
		public bool hasAttribute(java.lang.String arg0)
		{
			return hasAttribute_mid22.CallBoolean(this, arg0);
		}
		
		/// <summary>
		/// Takes the namespace URI and then the local name, the same order as getAttributeNS.
		/// </summary>
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
		}
		
		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
		}
		
		/// <summary>
		/// The Attr argument goes straight to CallObject. The node that Java returns is wrapped in
		/// a fresh AttrJNIImpl, so the result is a different C# object from the argument.
		/// </summary>
		public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
		{
			org.w3c.dom.AttrJNIImpl __result = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
			return (__result);
		}
		
		/// <summary>
		/// The three strings are namespace URI, qualified name and value, in that order. The
		/// descriptor lists three identical String types, so a swapped pair would still match the
		/// lookup and reach Java in the wrong slots.
		/// </summary>
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
		}
		
		public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
		{
			org.w3c.dom.AttrJNIImpl __result = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
			return (__result);
		}
		
		public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
		{
			org.w3c.dom.AttrJNIImpl __result = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
			return (__result);
		}
		
		/// <summary>
		/// The bool flag is forwarded together with the attribute name.
		/// </summary>
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			setIdAttribute_mid29.CallVoid(this, arg0, arg1);
		}
		
		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
		}
		
		public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
		{
			setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
		}
		
		/// <summary>
		/// Takes and returns nothing, so CallVoid is given only the receiver.
		/// </summary>
		public void normalize()
		{
			normalize_mid32.CallVoid(this);
		}
		
		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			return isSupported_mid33.CallBoolean(this, arg0, arg1);
		}
		
		/// <summary>
		/// The attribute map is wrapped in NamedNodeMapJNIImpl.
		/// </summary>
		public org.w3c.dom.NamedNodeMap getAttributes()
		{
			org.w3c.dom.NamedNodeMapJNIImpl __result = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The removed child is returned in a general NodeJNIImpl wrapper, whatever its Java type.
		/// </summary>
		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
			return (__result);
		}
		
		public java.lang.String getLocalName()
		{
			java.lang.String __result = new java.lang.String(getLocalName_mid36.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// Follows the same wrapping as removeChild: the appended node comes back as a new
		/// NodeJNIImpl.
		/// </summary>
		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
			return (__result);
		}
		
		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid38.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// The bool selects a deep or shallow copy on the Java side. The copy is wrapped as
		/// NodeJNIImpl, not as another HTMLParagraphElementJNIImpl.
		/// </summary>
		public org.w3c.dom.Node cloneNode(bool arg0)
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
			return (__result);
		}
		
		/// <summary>
		/// The position bits are computed by Java and returned unchanged as a short.
		/// </summary>
		public short compareDocumentPosition(org.w3c.dom.Node arg0)
		{
			return compareDocumentPosition_mid40.CallShort(this, arg0);
		}
		
		public java.lang.String getBaseURI()
		{
			java.lang.String __result = new java.lang.String(getBaseURI_mid41.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The child list is wrapped in NodeListJNIImpl, the same proxy type that
		/// getElementsByTagName uses.
		/// </summary>
		public org.w3c.dom.NodeList getChildNodes()
		{
			org.w3c.dom.NodeListJNIImpl __result = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The feature result is wrapped as a plain java.lang.Object.
		/// </summary>
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.Object __result = new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
			return (__result);
		}
		
		public org.w3c.dom.Node getFirstChild()
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid44.CallObject(this));
			return (__result);
		}
		
		public org.w3c.dom.Node getLastChild()
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(getLastChild_mid45.CallObject(this));
			return (__result);
		}
		
		public java.lang.String getNamespaceURI()
		{
			java.lang.String __result = new java.lang.String(getNamespaceURI_mid46.CallObject(this));
			return (__result);
		}
		
		public org.w3c.dom.Node getNextSibling()
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid47.CallObject(this));
			return (__result);
		}
		
		public java.lang.String getNodeName()
		{
			java.lang.String __result = new java.lang.String(getNodeName_mid48.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// Returns the Java node type code as a short, with no translation.
		/// </summary>
		public short getNodeType()
		{
			return getNodeType_mid49.CallShort(this);
		}
		
		public java.lang.String getNodeValue()
		{
			java.lang.String __result = new java.lang.String(getNodeValue_mid50.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The owning document is wrapped in DocumentJNIImpl.
		/// </summary>
		public org.w3c.dom.Document getOwnerDocument()
		{
			org.w3c.dom.DocumentJNIImpl __result = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The parent, sibling and child getters all follow one pattern: one call, then one new
		/// NodeJNIImpl around the result.
		/// </summary>
		public org.w3c.dom.Node getParentNode()
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(getParentNode_mid52.CallObject(this));
			return (__result);
		}
		
		public java.lang.String getPrefix()
		{
			java.lang.String __result = new java.lang.String(getPrefix_mid53.CallObject(this));
			return (__result);
		}
		
		public org.w3c.dom.Node getPreviousSibling()
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
			return (__result);
		}
		
		public java.lang.String getTextContent()
		{
			java.lang.String __result = new java.lang.String(getTextContent_mid55.CallObject(this));
			return (__result);
		}
		
		/// <summary>
		/// The stored value is wrapped as java.lang.Object, regardless of the type it was stored
		/// as.
		/// </summary>
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			java.lang.Object __result = new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
			return (__result);
		}
		
		public bool hasAttributes()
		{
			return hasAttributes_mid57.CallBoolean(this);
		}
		
		public bool hasChildNodes()
		{
			return hasChildNodes_mid58.CallBoolean(this);
		}
		
		/// <summary>
		/// The new node comes first and the reference node second, as in the DOM method. Both are
		/// Node types, so swapping them would still match the descriptor.
		/// </summary>
		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
			return (__result);
		}
		
		/// <summary>
		/// Returns the Java boolean directly for the given namespace URI.
		/// </summary>
		public bool isDefaultNamespace(java.lang.String arg0)
		{
			return isDefaultNamespace_mid60.CallBoolean(this, arg0);
		}
		
		public bool isEqualNode(org.w3c.dom.Node arg0)
		{
			return isEqualNode_mid61.CallBoolean(this, arg0);
		}
		
		public bool isSameNode(org.w3c.dom.Node arg0)
		{
			return isSameNode_mid62.CallBoolean(this, arg0);
		}
		
		/// <summary>
		/// A prefix goes in and the matching namespace URI comes back wrapped as java.lang.String;
		/// lookupPrefix below does the reverse mapping.
		/// </summary>
		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			java.lang.String __result = new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
			return (__result);
		}
		
		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			java.lang.String __result = new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
			return (__result);
		}
		
		/// <summary>
		/// The replacement node comes first and the node being replaced second, in the same order
		/// as the DOM method. The node that Java returns is wrapped in NodeJNIImpl.
		/// </summary>
		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			org.w3c.dom.NodeJNIImpl __result = new org.w3c.dom.NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
			return (__result);
		}
		
		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid66.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// The text change is made entirely by the Java object.
		/// </summary>
		public void setTextContent(java.lang.String arg0)
		{
			setTextContent_mid67.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// The key, data and handler are forwarded in that order. The value that Java returns is
		/// wrapped in a new java.lang.Object.
		/// </summary>
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
		{
			java.lang.Object __result = new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
			return (__result);
		}
	}
}
