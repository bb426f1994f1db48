/*
 * Exposes a Java object that implements the DOM HTML param-element interface to C# code by
 * forwarding each interface call across JNI to the Java side. On first use of the type, the static
 * field initializer resolves the Java class. The static constructor then looks up one method
 * handle per forwarded call, keyed by name and JNI type descriptor, and stores it in a static
 * readonly field. Each instance method invokes its cached handle with this wrapper as the receiver
 * and its arguments in order, then wraps any returned object reference in the matching C# wrapper
 * type. The handles are shared by every instance and are not reassigned after type initialization.
 */
namespace org.w3c.dom.html
{
	using System;
	
	/// <summary>
	/// The class declares no instance fields of its own, so every value it reports is read from the
	/// wrapped Java object at the time of the call.
	/// </summary>
	public sealed class HTMLParamElementJNIImpl : java.lang.Object, HTMLParamElement
	{
		/// <summary>
		/// Runs once, before the first instance is built or JClass is read. C# runs static field
		/// initializers before a static constructor body, so clazz is already resolved when these
		/// lookups use it, even though it is declared after this constructor. Each descriptor must
		/// match the Java method exactly. If any lookup throws, C# reports it as a
		/// type-initialization failure, and the type stays unusable for the rest of the process.
		/// </summary>
		static HTMLParamElementJNIImpl()
		{
			// Getter descriptors have empty parentheses, meaning no parameters, and end in
			// Ljava/lang/String;, meaning the Java method returns a String reference.
			getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			getValue_mid1 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
			// Setter descriptors take one String and end in V, meaning the Java method returns
			// void, which is why the matching wrapper uses CallVoid rather than CallObject.
			setName_mid2 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
			getType_mid3 = clazz.GetMethod("getType", "()Ljava/lang/String;");
			setValue_mid4 = clazz.GetMethod("setValue", "(Ljava/lang/String;)V");
			setType_mid5 = clazz.GetMethod("setType", "(Ljava/lang/String;)V");
			getValueType_mid6 = clazz.GetMethod("getValueType", "()Ljava/lang/String;");
			setValueType_mid7 = clazz.GetMethod("setValueType", "(Ljava/lang/String;)V");
			getId_mid8 = clazz.GetMethod("getId", "()Ljava/lang/String;");
			getClassName_mid9 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
			setId_mid10 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
			getTitle_mid11 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
			setTitle_mid12 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
			setClassName_mid13 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
			setLang_mid14 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
			setDir_mid15 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
			getDir_mid16 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
			getLang_mid17 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
			// The parameter and return both being Ljava/lang/String; means one String in and one
			// String out, so the wrapper passes arg0 and wraps the result.
			getAttribute_mid18 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid19 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid20 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid21 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			// The return type in the descriptor decides which wrapper the forwarding method
			// builds: an org/w3c/dom/Attr return becomes an AttrJNIImpl.
			getAttributeNode_mid22 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid23 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid24 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid25 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid26 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid27 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			// A trailing Z marks a Java boolean return, which the forwarding method reads with
			// CallBoolean and returns directly without any wrapper object.
			hasAttribute_mid28 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid29 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid30 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid31 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Three String parameters and a void return, so the forwarding method must pass
			// exactly three arguments in the same order.
			setAttributeNS_mid32 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid33 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid34 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Worked example of a mixed descriptor: (Ljava/lang/String;Z)V means one String, then
			// one boolean, and a void return, matching the C# signature (java.lang.String, bool).
			setIdAttribute_mid35 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid36 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid37 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			// ()V is the simplest shape, with no parameters and no return, so the forwarding
			// method passes only the receiver.
			normalize_mid38 = clazz.GetMethod("normalize", "()V");
			isSupported_mid39 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid40 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid41 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid42 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid43 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid44 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			cloneNode_mid45 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// A trailing S marks a Java short return, which maps onto C# short through CallShort.
			compareDocumentPosition_mid46 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid47 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid48 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			// The declared return is java/lang/Object, so the forwarding method can only wrap it
			// as a plain java.lang.Object.
			getFeature_mid49 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid50 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid51 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid52 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid53 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid54 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid55 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid56 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid57 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid58 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid59 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid60 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid61 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid62 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid63 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid64 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid65 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid66 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid67 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid68 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid69 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid70 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid71 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid72 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid73 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// This is the last lookup, at index 74, so 75 handles are resolved in total. Its three
			// parameters are a String, an Object and a UserDataHandler, in that order.
			setUserData_mid74 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		
		/// <summary>
		/// Gives other code the resolved Java interface class. Reading it triggers the static
		/// constructor if it has not run yet, so all 75 lookups finish before the value is
		/// returned.
		/// </summary>
		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		/// <summary>
		/// Wraps a Java reference that already exists. This class creates no Java-side element, so
		/// instances come only from references produced elsewhere, such as the results of other
		/// wrappers.
		/// </summary>
		public HTMLParamElementJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}
		
		/// <summary>
		/// Invokes the Java getter on the wrapped object and wraps the returned reference in a new
		/// java.lang.String. Nothing is cached, so two calls give two distinct C# wrappers even
		/// when the Java side returns the same string.
		/// </summary>
		public java.lang.String getName()
		{
			java.lang.String result = new java.lang.String(getName_mid0.CallObject(this));
			return result;
		}
		
		public java.lang.String getValue()
		{
			java.lang.String result = new java.lang.String(getValue_mid1.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// Passes the argument straight to the Java setter. No conversion or check happens on this
		/// side, so any rule about allowed values is left to the Java method.
		/// </summary>
		public void setName(java.lang.String arg0)
		{
			setName_mid2.CallVoid(this, arg0);
		}
		
		public java.lang.String getType()
		{
			java.lang.String result = new java.lang.String(getType_mid3.CallObject(this));
			return result;
		}
		
		public void setValue(java.lang.String arg0)
		{
			setValue_mid4.CallVoid(this, arg0);
		}
		
		public void setType(java.lang.String arg0)
		{
			setType_mid5.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// Follows the same pattern as the other getters. The handle used here was looked up under
		/// the name getValueType, so renaming either side breaks only the static constructor
		/// lookup.
		/// </summary>
		public java.lang.String getValueType()
		{
			java.lang.String result = new java.lang.String(getValueType_mid6.CallObject(this));
			return result;
		}
		
		public void setValueType(java.lang.String arg0)
		{
			setValueType_mid7.CallVoid(this, arg0);
		}
		
		public java.lang.String getId()
		{
			java.lang.String result = new java.lang.String(getId_mid8.CallObject(this));
			return result;
		}
		
		public java.lang.String getClassName()
		{
			java.lang.String result = new java.lang.String(getClassName_mid9.CallObject(this));
			return result;
		}
		
		public void setId(java.lang.String arg0)
		{
			setId_mid10.CallVoid(this, arg0);
		}
		
		public java.lang.String getTitle()
		{
			java.lang.String result = new java.lang.String(getTitle_mid11.CallObject(this));
			return result;
		}
		
		public void setTitle(java.lang.String arg0)
		{
			setTitle_mid12.CallVoid(this, arg0);
		}
		
		public void setClassName(java.lang.String arg0)
		{
			setClassName_mid13.CallVoid(this, arg0);
		}
		
		public void setLang(java.lang.String arg0)
		{
			setLang_mid14.CallVoid(this, arg0);
		}
		
		public void setDir(java.lang.String arg0)
		{
			setDir_mid15.CallVoid(this, arg0);
		}
		
		public java.lang.String getDir()
		{
			java.lang.String result = new java.lang.String(getDir_mid16.CallObject(this));
			return result;
		}
		
		public java.lang.String getLang()
		{
			java.lang.String result = new java.lang.String(getLang_mid17.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// arg0 is forwarded as the single String parameter named in the descriptor. The result is
		/// wrapped without this code inspecting the returned reference.
		/// </summary>
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			java.lang.String result = new java.lang.String(getAttribute_mid18.CallObject(this, arg0));
			return result;
		}
		
		/// <summary>
		/// arg0 and arg1 are passed in this order, matching the DOM setAttribute(name, value)
		/// parameters. Swapping them here would swap the Java method's arguments.
		/// </summary>
		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			setAttribute_mid19.CallVoid(this, arg0, arg1);
		}
		
		public void removeAttribute(java.lang.String arg0)
		{
			removeAttribute_mid20.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// Per the DOM standard, the first argument is the namespace URI and the second is the
		/// local name. They are forwarded in that order.
		/// </summary>
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.String result = new java.lang.String(getAttributeNS_mid21.CallObject(this, arg0, arg1));
			return result;
		}
		
		/// <summary>
		/// The Java Attr reference comes back as an AttrJNIImpl, so callers see it through the C#
		/// Attr interface.
		/// </summary>
		public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
		{
			org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid22.CallObject(this, arg0));
			return result;
		}
		
		public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid23.CallObject(this, arg0, arg1));
			return result;
		}
		
		/// <summary>
		/// The returned Java NodeList is wrapped in a NodeListJNIImpl. Its items are read from the
		/// Java side by that wrapper, not copied here.
		/// </summary>
		public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
		{
			org.w3c.dom.NodeListJNIImpl result = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid24.CallObject(this, arg0));
			return result;
		}
		
		public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			org.w3c.dom.NodeListJNIImpl result = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid25.CallObject(this, arg0, arg1));
			return result;
		}
		
		/// <summary>
		/// The returned schema type information is wrapped in a TypeInfoJNIImpl, the only
		/// TypeInfo-returning call in this class.
		/// </summary>
		public org.w3c.dom.TypeInfo getSchemaTypeInfo()
		{
			org.w3c.dom.TypeInfoJNIImpl result = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid26.CallObject(this));
			return result;
		}
		
		public java.lang.String getTagName()
		{
			java.lang.String result = new java.lang.String(getTagName_mid27.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// The boolean comes straight from CallBoolean, with no wrapper object, so no allocation
		/// happens on the C# side for the result.
		/// </summary>
		public bool hasAttribute(java.lang.String arg0)
		{
			return hasAttribute_mid28.CallBoolean(this, arg0);
		}
		
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return hasAttributeNS_mid29.CallBoolean(this, arg0, arg1);
		}
		
		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid30.CallVoid(this, arg0, arg1);
		}
		
		/// <summary>
		/// The C# Attr argument is handed to CallObject as is, and the Java method's returned Attr
		/// is wrapped in a fresh AttrJNIImpl.
		/// </summary>
		public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
		{
			org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid31.CallObject(this, arg0));
			return result;
		}
		
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			setAttributeNS_mid32.CallVoid(this, arg0, arg1, arg2);
		}
		
		public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
		{
			org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid33.CallObject(this, arg0));
			return result;
		}
		
		public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
		{
			org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid34.CallObject(this, arg0));
			return result;
		}
		
		/// <summary>
		/// Forwards a String and a bool, matching the (Ljava/lang/String;Z)V descriptor resolved in
		/// the static constructor.
		/// </summary>
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			setIdAttribute_mid35.CallVoid(this, arg0, arg1);
		}
		
		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			setIdAttributeNS_mid36.CallVoid(this, arg0, arg1, arg2);
		}
		
		public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
		{
			setIdAttributeNode_mid37.CallVoid(this, arg0, arg1);
		}
		
		/// <summary>
		/// The call passes only the receiver, since the Java method takes no parameters and returns
		/// nothing.
		/// </summary>
		public void normalize()
		{
			normalize_mid38.CallVoid(this);
		}
		
		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			return isSupported_mid39.CallBoolean(this, arg0, arg1);
		}
		
		/// <summary>
		/// The attribute map is wrapped in a NamedNodeMapJNIImpl. Lookups on it go back to the Java
		/// side through that wrapper.
		/// </summary>
		public org.w3c.dom.NamedNodeMap getAttributes()
		{
			org.w3c.dom.NamedNodeMapJNIImpl result = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid40.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// Whatever the Java node's actual type, the result is always wrapped as the generic
		/// NodeJNIImpl. The same holds for every Node-returning method below.
		/// </summary>
		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(removeChild_mid41.CallObject(this, arg0));
			return result;
		}
		
		public java.lang.String getLocalName()
		{
			java.lang.String result = new java.lang.String(getLocalName_mid42.CallObject(this));
			return result;
		}
		
		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(appendChild_mid43.CallObject(this, arg0));
			return result;
		}
		
		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid44.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// The bool is the DOM deep flag: true asks the Java side to copy the subtree, false copies
		/// only this node.
		/// </summary>
		public org.w3c.dom.Node cloneNode(bool arg0)
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(cloneNode_mid45.CallObject(this, arg0));
			return result;
		}
		
		/// <summary>
		/// Returns the DOM position bitmask unchanged. For example, a descendant of this node gives
		/// FOLLOWING (4) plus CONTAINED_BY (16), which is 20.
		/// </summary>
		public short compareDocumentPosition(org.w3c.dom.Node arg0)
		{
			return compareDocumentPosition_mid46.CallShort(this, arg0);
		}
		
		public java.lang.String getBaseURI()
		{
			java.lang.String result = new java.lang.String(getBaseURI_mid47.CallObject(this));
			return result;
		}
		
		public org.w3c.dom.NodeList getChildNodes()
		{
			org.w3c.dom.NodeListJNIImpl result = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid48.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// arg0 and arg1 are the DOM feature name and version, passed in that order. Any returned
		/// object is wrapped as a plain java.lang.Object.
		/// </summary>
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.Object result = new java.lang.Object(getFeature_mid49.CallObject(this, arg0, arg1));
			return result;
		}
		
		/// <summary>
		/// The first child is wrapped as a NodeJNIImpl, as with the other tree-navigation getters
		/// that follow.
		/// </summary>
		public org.w3c.dom.Node getFirstChild()
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid50.CallObject(this));
			return result;
		}
		
		public org.w3c.dom.Node getLastChild()
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getLastChild_mid51.CallObject(this));
			return result;
		}
		
		public java.lang.String getNamespaceURI()
		{
			java.lang.String result = new java.lang.String(getNamespaceURI_mid52.CallObject(this));
			return result;
		}
		
		public org.w3c.dom.Node getNextSibling()
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid53.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// The node name is fetched fresh from the Java side on each call and wrapped in a new
		/// java.lang.String.
		/// </summary>
		public java.lang.String getNodeName()
		{
			java.lang.String result = new java.lang.String(getNodeName_mid54.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// Returns the DOM node type code as a short. For an element node, the DOM standard code is
		/// 1.
		/// </summary>
		public short getNodeType()
		{
			return getNodeType_mid55.CallShort(this);
		}
		
		public java.lang.String getNodeValue()
		{
			java.lang.String result = new java.lang.String(getNodeValue_mid56.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// The owner document is wrapped in a DocumentJNIImpl rather than the generic node wrapper,
		/// so callers get Document members.
		/// </summary>
		public org.w3c.dom.Document getOwnerDocument()
		{
			org.w3c.dom.DocumentJNIImpl result = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid57.CallObject(this));
			return result;
		}
		
		public org.w3c.dom.Node getParentNode()
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getParentNode_mid58.CallObject(this));
			return result;
		}
		
		public java.lang.String getPrefix()
		{
			java.lang.String result = new java.lang.String(getPrefix_mid59.CallObject(this));
			return result;
		}
		
		public org.w3c.dom.Node getPreviousSibling()
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid60.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// Fetches the text content from the Java side on each call. It is not cached here, so
		/// later tree changes are seen on the next call.
		/// </summary>
		public java.lang.String getTextContent()
		{
			java.lang.String result = new java.lang.String(getTextContent_mid61.CallObject(this));
			return result;
		}
		
		/// <summary>
		/// The key is forwarded as a String. The stored value comes back wrapped as a plain
		/// java.lang.Object, whatever its Java class.
		/// </summary>
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			java.lang.Object result = new java.lang.Object(getUserData_mid62.CallObject(this, arg0));
			return result;
		}
		
		public bool hasAttributes()
		{
			return hasAttributes_mid63.CallBoolean(this);
		}
		
		public bool hasChildNodes()
		{
			return hasChildNodes_mid64.CallBoolean(this);
		}
		
		/// <summary>
		/// Per the DOM standard, arg0 is the node to insert and arg1 the reference child it goes
		/// before. They are forwarded in that order.
		/// </summary>
		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(insertBefore_mid65.CallObject(this, arg0, arg1));
			return result;
		}
		
		public bool isDefaultNamespace(java.lang.String arg0)
		{
			return isDefaultNamespace_mid66.CallBoolean(this, arg0);
		}
		
		public bool isEqualNode(org.w3c.dom.Node arg0)
		{
			return isEqualNode_mid67.CallBoolean(this, arg0);
		}
		
		public bool isSameNode(org.w3c.dom.Node arg0)
		{
			return isSameNode_mid68.CallBoolean(this, arg0);
		}
		
		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			java.lang.String result = new java.lang.String(lookupNamespaceURI_mid69.CallObject(this, arg0));
			return result;
		}
		
		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			java.lang.String result = new java.lang.String(lookupPrefix_mid70.CallObject(this, arg0));
			return result;
		}
		
		/// <summary>
		/// Per the DOM standard, arg0 is the new child and arg1 the child being replaced. The node
		/// the Java method returns is wrapped as a NodeJNIImpl.
		/// </summary>
		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(replaceChild_mid71.CallObject(this, arg0, arg1));
			return result;
		}
		
		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid72.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// Forwards the new text to the Java setter, which decides how the element's children are
		/// rewritten.
		/// </summary>
		public void setTextContent(java.lang.String arg0)
		{
			setTextContent_mid73.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// Forwards the key, the data object and the handler in descriptor order. The Java method's
		/// returned object is wrapped as java.lang.Object.
		/// </summary>
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
		{
			java.lang.Object result = new java.lang.Object(setUserData_mid74.CallObject(this, arg0, arg1, arg2));
			return result;
		}
		
		/// <summary>
		/// The class is resolved by its slash-separated JNI name. Because this is a static field
		/// initializer, it runs before the static constructor body, which depends on it.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLParamElement");
		
		/// <summary>
		/// One cached handle per forwarded Java method, numbered in lookup order from 0 to 74. Each
		/// is assigned once in the static constructor and shared by all instances.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getName_mid0;
		private static readonly Caffeine.Jni.JMethod getValue_mid1;
		private static readonly Caffeine.Jni.JMethod setName_mid2;
		private static readonly Caffeine.Jni.JMethod getType_mid3;
		private static readonly Caffeine.Jni.JMethod setValue_mid4;
		private static readonly Caffeine.Jni.JMethod setType_mid5;
		private static readonly Caffeine.Jni.JMethod getValueType_mid6;
		private static readonly Caffeine.Jni.JMethod setValueType_mid7;
		private static readonly Caffeine.Jni.JMethod getId_mid8;
		private static readonly Caffeine.Jni.JMethod getClassName_mid9;
		private static readonly Caffeine.Jni.JMethod setId_mid10;
		private static readonly Caffeine.Jni.JMethod getTitle_mid11;
		private static readonly Caffeine.Jni.JMethod setTitle_mid12;
		private static readonly Caffeine.Jni.JMethod setClassName_mid13;
		private static readonly Caffeine.Jni.JMethod setLang_mid14;
		private static readonly Caffeine.Jni.JMethod setDir_mid15;
		private static readonly Caffeine.Jni.JMethod getDir_mid16;
		private static readonly Caffeine.Jni.JMethod getLang_mid17;
		private static readonly Caffeine.Jni.JMethod getAttribute_mid18;
		private static readonly Caffeine.Jni.JMethod setAttribute_mid19;
		private static readonly Caffeine.Jni.JMethod removeAttribute_mid20;
		private static readonly Caffeine.Jni.JMethod getAttributeNS_mid21;
		private static readonly Caffeine.Jni.JMethod getAttributeNode_mid22;
		private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid23;
		private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid24;
		private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid25;
		private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid26;
		private static readonly Caffeine.Jni.JMethod getTagName_mid27;
		private static readonly Caffeine.Jni.JMethod hasAttribute_mid28;
		private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid29;
		private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid30;
		private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid31;
		private static readonly Caffeine.Jni.JMethod setAttributeNS_mid32;
		private static readonly Caffeine.Jni.JMethod setAttributeNode_mid33;
		private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid34;
		private static readonly Caffeine.Jni.JMethod setIdAttribute_mid35;
		private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid36;
		private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid37;
		private static readonly Caffeine.Jni.JMethod normalize_mid38;
		private static readonly Caffeine.Jni.JMethod isSupported_mid39;
		private static readonly Caffeine.Jni.JMethod getAttributes_mid40;
		private static readonly Caffeine.Jni.JMethod removeChild_mid41;
		private static readonly Caffeine.Jni.JMethod getLocalName_mid42;
		private static readonly Caffeine.Jni.JMethod appendChild_mid43;
		private static readonly Caffeine.Jni.JMethod setNodeValue_mid44;
		private static readonly Caffeine.Jni.JMethod cloneNode_mid45;
		private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid46;
		private static readonly Caffeine.Jni.JMethod getBaseURI_mid47;
		private static readonly Caffeine.Jni.JMethod getChildNodes_mid48;
		private static readonly Caffeine.Jni.JMethod getFeature_mid49;
		private static readonly Caffeine.Jni.JMethod getFirstChild_mid50;
		private static readonly Caffeine.Jni.JMethod getLastChild_mid51;
		private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid52;
		private static readonly Caffeine.Jni.JMethod getNextSibling_mid53;
		private static readonly Caffeine.Jni.JMethod getNodeName_mid54;
		private static readonly Caffeine.Jni.JMethod getNodeType_mid55;
		private static readonly Caffeine.Jni.JMethod getNodeValue_mid56;
		private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid57;
		private static readonly Caffeine.Jni.JMethod getParentNode_mid58;
		private static readonly Caffeine.Jni.JMethod getPrefix_mid59;
		private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid60;
		private static readonly Caffeine.Jni.JMethod getTextContent_mid61;
		private static readonly Caffeine.Jni.JMethod getUserData_mid62;
		private static readonly Caffeine.Jni.JMethod hasAttributes_mid63;
		private static readonly Caffeine.Jni.JMethod hasChildNodes_mid64;
		private static readonly Caffeine.Jni.JMethod insertBefore_mid65;
		private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid66;
		private static readonly Caffeine.Jni.JMethod isEqualNode_mid67;
		private static readonly Caffeine.Jni.JMethod isSameNode_mid68;
		private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid69;
		private static readonly Caffeine.Jni.JMethod lookupPrefix_mid70;
		private static readonly Caffeine.Jni.JMethod replaceChild_mid71;
		private static readonly Caffeine.Jni.JMethod setPrefix_mid72;
		private static readonly Caffeine.Jni.JMethod setTextContent_mid73;
		private static readonly Caffeine.Jni.JMethod setUserData_mid74;
	}
}
