/*
 * Lets .NET code drive a Java HTML base element object through JNI. Each forwarded Java method is
 * resolved once, by name and JNI type descriptor, into a static handle when the class is first
 * used. Every instance method then invokes its handle on the wrapped Java reference. Arguments go
 * across in an object array in the order of the descriptor's parameters. Results come back either
 * as a C# bool or short, or as an object reference wrapped in a new proxy whose type is picked
 * from the declared return type. The shared state is the class reference and the handles, written
 * only in the static constructor; the class declares no instance fields.
 */
namespace org.w3c.dom.html {
    /// <summary>
    /// Sealed, so no subclass can override a forwarded call. It lists HTMLBaseElement together with
    /// the HTMLElement, Element and Node interfaces, and implements their members by forwarding
    /// each one to the matching Java method.
    /// </summary>
    public sealed class HTMLBaseElementJNIImpl : java.lang.Object, HTMLBaseElement, HTMLElement, Element, Node {
        /// <summary>
        /// Class reference for the Java interface, in slash-separated JNI form. Every handle below
        /// is looked up on it, including the attribute and tree methods, rather than on separate
        /// Element or Node classes.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Handles suffixed 0 through 70, one per forwarded method. The suffix keeps the names
        /// unique and follows the lookup order in the static constructor. A getter and setter of
        /// one property need not have neighbouring numbers, so match them by name, not by index.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getTarget_mid0;
        private static readonly Caffeine.Jni.JMethod setTarget_mid1;
        private static readonly Caffeine.Jni.JMethod getHref_mid2;
        private static readonly Caffeine.Jni.JMethod setHref_mid3;
        private static readonly Caffeine.Jni.JMethod getId_mid4;
        private static readonly Caffeine.Jni.JMethod getClassName_mid5;
        private static readonly Caffeine.Jni.JMethod setId_mid6;
        private static readonly Caffeine.Jni.JMethod getTitle_mid7;
        private static readonly Caffeine.Jni.JMethod setTitle_mid8;
        private static readonly Caffeine.Jni.JMethod setClassName_mid9;
        private static readonly Caffeine.Jni.JMethod setLang_mid10;
        private static readonly Caffeine.Jni.JMethod setDir_mid11;
        private static readonly Caffeine.Jni.JMethod getDir_mid12;
        private static readonly Caffeine.Jni.JMethod getLang_mid13;
        /// <summary>
        /// Handles 14 to 33 serve the attribute, tag-name and ID-attribute methods; handles 34
        /// onward serve the node-tree methods.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getAttribute_mid14;
        private static readonly Caffeine.Jni.JMethod setAttribute_mid15;
        private static readonly Caffeine.Jni.JMethod removeAttribute_mid16;
        private static readonly Caffeine.Jni.JMethod getAttributeNS_mid17;
        private static readonly Caffeine.Jni.JMethod getAttributeNode_mid18;
        private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid19;
        private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid20;
        private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid21;
        private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid22;
        private static readonly Caffeine.Jni.JMethod getTagName_mid23;
        private static readonly Caffeine.Jni.JMethod hasAttribute_mid24;
        private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid25;
        private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid26;
        private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid27;
        private static readonly Caffeine.Jni.JMethod setAttributeNS_mid28;
        private static readonly Caffeine.Jni.JMethod setAttributeNode_mid29;
        private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid30;
        private static readonly Caffeine.Jni.JMethod setIdAttribute_mid31;
        private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid32;
        private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid33;
        private static readonly Caffeine.Jni.JMethod normalize_mid34;
        private static readonly Caffeine.Jni.JMethod isSupported_mid35;
        private static readonly Caffeine.Jni.JMethod getAttributes_mid36;
        private static readonly Caffeine.Jni.JMethod removeChild_mid37;
        private static readonly Caffeine.Jni.JMethod getLocalName_mid38;
        private static readonly Caffeine.Jni.JMethod appendChild_mid39;
        private static readonly Caffeine.Jni.JMethod setNodeValue_mid40;
        private static readonly Caffeine.Jni.JMethod cloneNode_mid41;
        private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid42;
        private static readonly Caffeine.Jni.JMethod getBaseURI_mid43;
        private static readonly Caffeine.Jni.JMethod getChildNodes_mid44;
        private static readonly Caffeine.Jni.JMethod getFeature_mid45;
        private static readonly Caffeine.Jni.JMethod getFirstChild_mid46;
        private static readonly Caffeine.Jni.JMethod getLastChild_mid47;
        private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid48;
        private static readonly Caffeine.Jni.JMethod getNextSibling_mid49;
        private static readonly Caffeine.Jni.JMethod getNodeName_mid50;
        private static readonly Caffeine.Jni.JMethod getNodeType_mid51;
        private static readonly Caffeine.Jni.JMethod getNodeValue_mid52;
        private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid53;
        private static readonly Caffeine.Jni.JMethod getParentNode_mid54;
        private static readonly Caffeine.Jni.JMethod getPrefix_mid55;
        private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid56;
        private static readonly Caffeine.Jni.JMethod getTextContent_mid57;
        private static readonly Caffeine.Jni.JMethod getUserData_mid58;
        private static readonly Caffeine.Jni.JMethod hasAttributes_mid59;
        private static readonly Caffeine.Jni.JMethod hasChildNodes_mid60;
        private static readonly Caffeine.Jni.JMethod insertBefore_mid61;
        private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid62;
        private static readonly Caffeine.Jni.JMethod isEqualNode_mid63;
        private static readonly Caffeine.Jni.JMethod isSameNode_mid64;
        private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid65;
        private static readonly Caffeine.Jni.JMethod lookupPrefix_mid66;
        private static readonly Caffeine.Jni.JMethod replaceChild_mid67;
        private static readonly Caffeine.Jni.JMethod setPrefix_mid68;
        private static readonly Caffeine.Jni.JMethod setTextContent_mid69;
        private static readonly Caffeine.Jni.JMethod setUserData_mid70;
        /// <summary>
        /// Runs once, before the first instance is created or any static member such as JClass is
        /// read, so every handle is filled before any forwarding call can use it. If any lookup
        /// here throws, the runtime marks the type as failed and every later use of it throws
        /// TypeInitializationException rather than retrying.
        /// </summary>
        static HTMLBaseElementJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLBaseElement");
            // Descriptors follow the JNI signature grammar: parameter types inside the
            // parentheses, the return type after them. Here nothing goes in and a java.lang.String
            // comes out; an L ... ; entry spells a class name with slashes.
            getTarget_mid0 = clazz.GetMethod("getTarget", "()Ljava/lang/String;");
            // The return letter decides which call the wrapper must make: V pairs with CallVoid, Z
            // with CallBoolean, S with CallShort and any L ... ; type with CallObject, as every
            // method below does.
            setTarget_mid1 = clazz.GetMethod("setTarget", "(Ljava/lang/String;)V");
            getHref_mid2 = clazz.GetMethod("getHref", "()Ljava/lang/String;");
            setHref_mid3 = clazz.GetMethod("setHref", "(Ljava/lang/String;)V");
            getId_mid4 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid5 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid6 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid7 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid8 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid9 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid10 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid11 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid12 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid13 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            // One String parameter and a String result. Two L entries side by side, as in
            // setAttribute's descriptor, mean two parameters taken in that order.
            getAttribute_mid14 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid15 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid16 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid17 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid18 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid19 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid20 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid21 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid22 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid23 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid24 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid25 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid26 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid27 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNS_mid28 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid29 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid30 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // A Z inside the parentheses is a Java boolean parameter, so this signature takes a
            // String and then a boolean, and the matching wrapper must fill its array in that same
            // order.
            setIdAttribute_mid31 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid32 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid33 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid34 = clazz.GetMethod("normalize", "()V");
            isSupported_mid35 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid36 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid37 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid38 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid39 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid40 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // One boolean parameter and a Node result; the boolean is the DOM deep-copy flag.
            cloneNode_mid41 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // The S return is a Java short, which is why the wrapper reads it with CallShort and
            // returns it without wrapping.
            compareDocumentPosition_mid42 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid43 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid44 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid45 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid46 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid47 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid48 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid49 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid50 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid51 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid52 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid53 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid54 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid55 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid56 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid57 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid58 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid59 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid60 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid61 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid62 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid63 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid64 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid65 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid66 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid67 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid68 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid69 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // Three parameters: a String key, any Object value and a UserDataHandler, with an
            // Object return. The Object return is why the wrapper builds a plain java.lang.Object
            // around the result.
            setUserData_mid70 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Wraps an existing Java reference by handing it straight to the base. Nothing here checks
        /// that the object implements the Java interface; the handles are simply applied to
        /// whatever reference is given.
        /// </summary>
        public HTMLBaseElementJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }
        /// <summary>
        /// Returns the class reference the handles were resolved from. Reading it also triggers the
        /// static constructor if that has not run yet.
        /// </summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// No-argument getters pass an empty array to match the empty parentheses in the
        /// descriptor. They build a new java.lang.String around the returned reference on every
        /// call, so two reads give two distinct wrapper objects.
        /// </summary>
        public java.lang.String getTarget() {
            java.lang.String result = new java.lang.String(getTarget_mid0.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Setters copy the handle and this into locals, put the single argument in slot 0 and call
        /// CallVoid. The locals do not change the call; the getters use the field and this directly
        /// to the same effect.
        /// </summary>
        public void setTarget(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setTarget_mid1;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// Same shape as getTarget; only the handle differs. Handles with identical descriptors are
        /// all JMethod fields, so using the wrong one would compile and run without any type error.
        /// </summary>
        public java.lang.String getHref() {
            java.lang.String result = new java.lang.String(getHref_mid2.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// The argument goes into the array as the java.lang.String wrapper itself, not a .NET
        /// string; any conversion is left to CallVoid.
        /// </summary>
        public void setHref(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setHref_mid3;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// The order of the HTML property methods here does not matter, because each call names its
        /// own handle.
        /// </summary>
        public java.lang.String getId() {
            java.lang.String result = new java.lang.String(getId_mid4.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        public java.lang.String getClassName() {
            java.lang.String result = new java.lang.String(getClassName_mid5.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// This wrapper keeps no copy of the value. A value set here is only seen again through a
        /// fresh getId call, which asks the Java object.
        /// </summary>
        public void setId(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setId_mid6;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        public java.lang.String getTitle() {
            java.lang.String result = new java.lang.String(getTitle_mid7.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// The argument is passed as given, with no trimming or check before the call.
        /// </summary>
        public void setTitle(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setTitle_mid8;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// Uses setClassName_mid9, while its getter uses getClassName_mid5, so these two are linked
        /// only by name.
        /// </summary>
        public void setClassName(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setClassName_mid9;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// setLang and setDir follow the single-String setter shape; each differs from setTitle
        /// only in the handle it uses.
        /// </summary>
        public void setLang(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setLang_mid10;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        public void setDir(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setDir_mid11;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// getDir and getLang reuse the getter shape of getTarget, each with its own handle from
        /// the range 12 and 13.
        /// </summary>
        public java.lang.String getDir() {
            java.lang.String result = new java.lang.String(getDir_mid12.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        public java.lang.String getLang() {
            java.lang.String result = new java.lang.String(getLang_mid13.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Methods that take arguments and return an object fill the array first and then wrap the
        /// CallObject result. The single argument sits in slot 0 because the descriptor declares
        /// exactly one parameter, and the returned reference is wrapped without being inspected.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = getAttribute_mid14;
            HTMLBaseElementJNIImpl target = this;
            java.lang.String result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new java.lang.String(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Slot 0 is the attribute name and slot 1 its value, following the two String parameters.
        /// The array is object[], so swapping the two would not be caught by any compile-time
        /// check.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            Caffeine.Jni.JMethod method = setAttribute_mid15;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// One-argument void call. Its result, if any, can only be observed by later asking the
        /// Java object, since nothing is returned here.
        /// </summary>
        public void removeAttribute(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = removeAttribute_mid16;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// In the DOM namespace-aware methods the namespace URI comes first, so slot 0 holds it and
        /// slot 1 the local name.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            Caffeine.Jni.JMethod method = getAttributeNS_mid17;
            HTMLBaseElementJNIImpl target = this;
            java.lang.String result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = new java.lang.String(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// The declared return type is the Attr interface, but the object built is an AttrJNIImpl,
        /// chosen from the Attr return in the descriptor.
        /// </summary>
        public Attr getAttributeNode(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = getAttributeNode_mid18;
            HTMLBaseElementJNIImpl target = this;
            AttrJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new AttrJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Namespace URI in slot 0, local name in slot 1, with the result wrapped as AttrJNIImpl
        /// like getAttributeNode.
        /// </summary>
        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            Caffeine.Jni.JMethod method = getAttributeNodeNS_mid19;
            HTMLBaseElementJNIImpl target = this;
            AttrJNIImpl result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = new AttrJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Returns a NodeListJNIImpl around the returned list reference; no items are read or
        /// copied here.
        /// </summary>
        public NodeList getElementsByTagName(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = getElementsByTagName_mid20;
            HTMLBaseElementJNIImpl target = this;
            NodeListJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new NodeListJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Two-argument version of getElementsByTagName, with the namespace URI in slot 0 and the
        /// local name in slot 1.
        /// </summary>
        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            Caffeine.Jni.JMethod method = getElementsByTagNameNS_mid21;
            HTMLBaseElementJNIImpl target = this;
            NodeListJNIImpl result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = new NodeListJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// The TypeInfo result is wrapped as TypeInfoJNIImpl, chosen from the descriptor's return
        /// type.
        /// </summary>
        public TypeInfo getSchemaTypeInfo() {
            TypeInfoJNIImpl result = new TypeInfoJNIImpl(getSchemaTypeInfo_mid22.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Uses handle 23, which returns a String with no parameters, so it has the plain getter
        /// shape.
        /// </summary>
        public java.lang.String getTagName() {
            java.lang.String result = new java.lang.String(getTagName_mid23.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Boolean results use CallBoolean to match the Z return. They come back as a C# bool with
        /// no wrapper object, unlike the string and node results.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = hasAttribute_mid24;
            HTMLBaseElementJNIImpl target = this;
            bool result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallBoolean((Caffeine.Jni.JObject)target, args);
            return result;
        }
        /// <summary>
        /// Two String parameters, namespace URI first, and a Z return read with CallBoolean.
        /// </summary>
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            Caffeine.Jni.JMethod method = hasAttributeNS_mid25;
            HTMLBaseElementJNIImpl target = this;
            bool result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = method.CallBoolean((Caffeine.Jni.JObject)target, args);
            return result;
        }
        /// <summary>
        /// Namespace URI first, then local name; void return, so CallVoid is used.
        /// </summary>
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            Caffeine.Jni.JMethod method = removeAttributeNS_mid26;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// The Attr argument goes into the array as the caller's object. The result is always a new
        /// AttrJNIImpl, even when the Java side returns the very attribute passed in, so reference
        /// equality with the argument cannot tell whether they are the same.
        /// </summary>
        public Attr removeAttributeNode(Attr arg0) {
            Caffeine.Jni.JMethod method = removeAttributeNode_mid27;
            HTMLBaseElementJNIImpl target = this;
            AttrJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new AttrJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Three String slots in DOM order: namespace URI, qualified name, then value.
        /// </summary>
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            Caffeine.Jni.JMethod method = setAttributeNS_mid28;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[3];
            args[0] = arg0;
            args[1] = arg1;
            args[2] = arg2;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// Returns a new AttrJNIImpl around whatever the Java method returns; the argument object
        /// itself is never returned.
        /// </summary>
        public Attr setAttributeNode(Attr arg0) {
            Caffeine.Jni.JMethod method = setAttributeNode_mid29;
            HTMLBaseElementJNIImpl target = this;
            AttrJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new AttrJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Same array and wrapping steps as setAttributeNode; only the handle differs.
        /// </summary>
        public Attr setAttributeNodeNS(Attr arg0) {
            Caffeine.Jni.JMethod method = setAttributeNodeNS_mid30;
            HTMLBaseElementJNIImpl target = this;
            AttrJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new AttrJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// C# boxes arg1 when it is stored in the object array. Its slot must line up with the Z in
        /// the descriptor, after the String name.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            Caffeine.Jni.JMethod method = setIdAttribute_mid31;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// Three slots: namespace URI, local name, then the boxed bool, matching the String,
        /// String, Z descriptor.
        /// </summary>
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            Caffeine.Jni.JMethod method = setIdAttributeNS_mid32;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[3];
            args[0] = arg0;
            args[1] = arg1;
            args[2] = arg2;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// The Attr goes in slot 0 and the boxed bool in slot 1.
        /// </summary>
        public void setIdAttributeNode(Attr arg0, bool arg1) {
            Caffeine.Jni.JMethod method = setIdAttributeNode_mid33;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// The only forwarded call with neither arguments nor a result; it still passes an empty
        /// array rather than null.
        /// </summary>
        public void normalize() {
            normalize_mid34.CallVoid((Caffeine.Jni.JObject)this, new object[0]);
        }
        /// <summary>
        /// Two String arguments with a boolean result read through CallBoolean.
        /// </summary>
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            Caffeine.Jni.JMethod method = isSupported_mid35;
            HTMLBaseElementJNIImpl target = this;
            bool result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = method.CallBoolean((Caffeine.Jni.JObject)target, args);
            return result;
        }
        /// <summary>
        /// The map comes back as a NamedNodeMapJNIImpl built around the returned reference, chosen
        /// from the descriptor's NamedNodeMap return.
        /// </summary>
        public NamedNodeMap getAttributes() {
            NamedNodeMapJNIImpl result = new NamedNodeMapJNIImpl(getAttributes_mid36.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Whatever node the Java side returns is wrapped as a general NodeJNIImpl, never as the
        /// caller's original wrapper object.
        /// </summary>
        public Node removeChild(Node arg0) {
            Caffeine.Jni.JMethod method = removeChild_mid37;
            HTMLBaseElementJNIImpl target = this;
            NodeJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new NodeJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        public java.lang.String getLocalName() {
            java.lang.String result = new java.lang.String(getLocalName_mid38.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// The wrapper class is fixed by the descriptor's Node return, not by the kind of node the
        /// Java side hands back.
        /// </summary>
        public Node appendChild(Node arg0) {
            Caffeine.Jni.JMethod method = appendChild_mid39;
            HTMLBaseElementJNIImpl target = this;
            NodeJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new NodeJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Single String argument forwarded with CallVoid, like the HTML property setters.
        /// </summary>
        public void setNodeValue(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setNodeValue_mid40;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// The copy comes back wrapped as NodeJNIImpl, not as another HTMLBaseElementJNIImpl, even
        /// though it copies this element; the bool is boxed into slot 0.
        /// </summary>
        public Node cloneNode(bool arg0) {
            Caffeine.Jni.JMethod method = cloneNode_mid41;
            HTMLBaseElementJNIImpl target = this;
            NodeJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new NodeJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// The short is a DOM bit set of position flags, so test individual bits rather than
        /// compare for equality. For example, CONTAINS (8) together with PRECEDING (2) arrives as
        /// 10.
        /// </summary>
        public short compareDocumentPosition(Node arg0) {
            Caffeine.Jni.JMethod method = compareDocumentPosition_mid42;
            HTMLBaseElementJNIImpl target = this;
            short result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallShort((Caffeine.Jni.JObject)target, args);
            return result;
        }
        /// <summary>
        /// No-argument String getter using handle 43.
        /// </summary>
        public java.lang.String getBaseURI() {
            java.lang.String result = new java.lang.String(getBaseURI_mid43.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// The returned list is wrapped as NodeListJNIImpl, as in getElementsByTagName.
        /// </summary>
        public NodeList getChildNodes() {
            NodeListJNIImpl result = new NodeListJNIImpl(getChildNodes_mid44.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Returns a plain java.lang.Object wrapper because the descriptor's return is
        /// java/lang/Object.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            Caffeine.Jni.JMethod method = getFeature_mid45;
            HTMLBaseElementJNIImpl target = this;
            java.lang.Object result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = new java.lang.Object(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// getFirstChild and getLastChild each build a new NodeJNIImpl per call, so repeated calls
        /// do not return the same C# object.
        /// </summary>
        public Node getFirstChild() {
            NodeJNIImpl result = new NodeJNIImpl(getFirstChild_mid46.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        public Node getLastChild() {
            NodeJNIImpl result = new NodeJNIImpl(getLastChild_mid47.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// No-argument String getter; the value is read from the Java object on each call, not
        /// cached.
        /// </summary>
        public java.lang.String getNamespaceURI() {
            java.lang.String result = new java.lang.String(getNamespaceURI_mid48.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Sibling lookups are answered by the Java tree on each call; this wrapper keeps no links
        /// of its own.
        /// </summary>
        public Node getNextSibling() {
            NodeJNIImpl result = new NodeJNIImpl(getNextSibling_mid49.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// String getter using handle 50.
        /// </summary>
        public java.lang.String getNodeName() {
            java.lang.String result = new java.lang.String(getNodeName_mid50.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// CallShort returns the Java short directly. For an element, the DOM node type constant is
        /// 1, ELEMENT_NODE.
        /// </summary>
        public short getNodeType() {
            short result = getNodeType_mid51.CallShort((Caffeine.Jni.JObject)this, new object[0]);
            return result;
        }
        /// <summary>
        /// The DOM gives an element a null node value. What the java.lang.String constructor does
        /// with that reference is decided there, not here.
        /// </summary>
        public java.lang.String getNodeValue() {
            java.lang.String result = new java.lang.String(getNodeValue_mid52.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// The owner is wrapped as DocumentJNIImpl, chosen from the Document return in the
        /// descriptor.
        /// </summary>
        public Document getOwnerDocument() {
            DocumentJNIImpl result = new DocumentJNIImpl(getOwnerDocument_mid53.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Parent lookup on the Java side; the result is wrapped as NodeJNIImpl.
        /// </summary>
        public Node getParentNode() {
            NodeJNIImpl result = new NodeJNIImpl(getParentNode_mid54.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// String getter using handle 55.
        /// </summary>
        public java.lang.String getPrefix() {
            java.lang.String result = new java.lang.String(getPrefix_mid55.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Same shape as getNextSibling, using handle 56.
        /// </summary>
        public Node getPreviousSibling() {
            NodeJNIImpl result = new NodeJNIImpl(getPreviousSibling_mid56.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// Text is read from the Java object on each call and wrapped in a new java.lang.String.
        /// </summary>
        public java.lang.String getTextContent() {
            java.lang.String result = new java.lang.String(getTextContent_mid57.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
        /// <summary>
        /// The key is looked up on the Java node, so data stored through one wrapper is visible
        /// through any other wrapper of the same node.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = getUserData_mid58;
            HTMLBaseElementJNIImpl target = this;
            java.lang.Object result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new java.lang.Object(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// No-argument boolean getters call CallBoolean with an empty array.
        /// </summary>
        public bool hasAttributes() {
            bool result = hasAttributes_mid59.CallBoolean((Caffeine.Jni.JObject)this, new object[0]);
            return result;
        }
        public bool hasChildNodes() {
            bool result = hasChildNodes_mid60.CallBoolean((Caffeine.Jni.JObject)this, new object[0]);
            return result;
        }
        /// <summary>
        /// Slot 0 is the node to insert and slot 1 the existing child it goes before, following the
        /// DOM argument order.
        /// </summary>
        public Node insertBefore(Node arg0, Node arg1) {
            Caffeine.Jni.JMethod method = insertBefore_mid61;
            HTMLBaseElementJNIImpl target = this;
            NodeJNIImpl result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = new NodeJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// One String argument with a boolean result, read through CallBoolean.
        /// </summary>
        public bool isDefaultNamespace(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = isDefaultNamespace_mid62;
            HTMLBaseElementJNIImpl target = this;
            bool result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallBoolean((Caffeine.Jni.JObject)target, args);
            return result;
        }
        /// <summary>
        /// Structural comparison is done by Java. C# reference equality on wrappers cannot stand in
        /// for it, because every node-returning call here builds a new wrapper.
        /// </summary>
        public bool isEqualNode(Node arg0) {
            Caffeine.Jni.JMethod method = isEqualNode_mid63;
            HTMLBaseElementJNIImpl target = this;
            bool result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallBoolean((Caffeine.Jni.JObject)target, args);
            return result;
        }
        /// <summary>
        /// Asks Java whether both references denote one node. This is the way to test identity,
        /// since wrappers are recreated on every call.
        /// </summary>
        public bool isSameNode(Node arg0) {
            Caffeine.Jni.JMethod method = isSameNode_mid64;
            HTMLBaseElementJNIImpl target = this;
            bool result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallBoolean((Caffeine.Jni.JObject)target, args);
            return result;
        }
        /// <summary>
        /// One String in, one String out; the lookup runs on the Java side from this node.
        /// </summary>
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = lookupNamespaceURI_mid65;
            HTMLBaseElementJNIImpl target = this;
            java.lang.String result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new java.lang.String(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Mirror of lookupNamespaceURI: it takes a namespace URI and returns a prefix, wrapped in
        /// a new java.lang.String.
        /// </summary>
        public java.lang.String lookupPrefix(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = lookupPrefix_mid66;
            HTMLBaseElementJNIImpl target = this;
            java.lang.String result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new java.lang.String(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// DOM order puts the new child first and the old child second. The returned node is the
        /// replaced child, wrapped anew as NodeJNIImpl.
        /// </summary>
        public Node replaceChild(Node arg0, Node arg1) {
            Caffeine.Jni.JMethod method = replaceChild_mid67;
            HTMLBaseElementJNIImpl target = this;
            NodeJNIImpl result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = new NodeJNIImpl(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
        /// <summary>
        /// Single String setter forwarded with CallVoid using handle 68.
        /// </summary>
        public void setPrefix(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setPrefix_mid68;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// Single String setter using handle 69. The new text is kept only on the Java side.
        /// </summary>
        public void setTextContent(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = setTextContent_mid69;
            HTMLBaseElementJNIImpl target = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)target, args);
        }
        /// <summary>
        /// Slot 0 is the key, slot 1 the value and slot 2 the handler. The result is the value
        /// previously stored under the key, wrapped as java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            Caffeine.Jni.JMethod method = setUserData_mid70;
            HTMLBaseElementJNIImpl target = this;
            java.lang.Object result;
            object[] args = new object[3];
            args[0] = arg0;
            args[1] = arg1;
            args[2] = arg2;
            result = new java.lang.Object(method.CallObject((Caffeine.Jni.JObject)target, args));
            return result;
        }
    }
}
