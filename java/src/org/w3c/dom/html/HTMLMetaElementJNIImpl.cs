/*
 * Exposes a Java HTML meta element to C# by forwarding each interface method across JNI to the
 * Java object this wrapper holds. When the class is first used, its static initializers resolve
 * the Java class once and then one method handle per forwarded method, each found by name and JNI
 * type signature, and every instance shares these handles. Each public method passes this wrapper
 * as the receiver, plus its own arguments, to the Call variant that fits the return type.
 * Primitive results come back directly, and object results are wrapped in a new C# wrapper of the
 * declared interface type. Instances keep no state beyond the Java reference given to the
 * constructor.
 */
using org.w3c.dom;
using System;

namespace org.w3c.dom.html
{
    /// <summary>
    /// Implements HTMLMetaElement purely by delegation. The attribute, tree and namespace handles
    /// are looked up on the same HTMLMetaElement class as the meta-specific ones, so one class
    /// handle serves them all, and adding a method means adding both a handle field and a
    /// forwarding method that uses it.
    /// </summary>
    public sealed class HTMLMetaElementJNIImpl : java.lang.Object, HTMLMetaElement {
        #pragma warning disable 628

        /// <summary>
        /// Must stay first among the static fields. C# runs static field initializers in textual
        /// order, and every handle below calls GetMethod on this field, so moving it after them
        /// would leave it null when they run.
        /// </summary>
        private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLMetaElement");
        /// <summary>
        /// The second argument is a JNI method descriptor: parameter types in parentheses, then the
        /// return type. Here () means no parameters and Ljava/lang/String; means a String result,
        /// which is why getName goes through CallObject. The lookup uses the name and the
        /// descriptor together, so both must match a method the Java class declares.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        /// <summary>
        /// A V return code means void, which is why every setter calls CallVoid. The
        /// (Ljava/lang/String;) part is a single String parameter, matching setName's one argument.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod setName_mid1 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod getScheme_mid2 = clazz.GetMethod("getScheme", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getContent_mid3 = clazz.GetMethod("getContent", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod setScheme_mid4 = clazz.GetMethod("setScheme", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod setContent_mid5 = clazz.GetMethod("setContent", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod getHttpEquiv_mid6 = clazz.GetMethod("getHttpEquiv", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod setHttpEquiv_mid7 = clazz.GetMethod("setHttpEquiv", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod getId_mid8 = clazz.GetMethod("getId", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getClassName_mid9 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod setId_mid10 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod getTitle_mid11 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod setTitle_mid12 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod setClassName_mid13 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod setLang_mid14 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod setDir_mid15 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod getDir_mid16 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getLang_mid17 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
        /// <summary>
        /// Takes one String and returns a String, so getAttribute passes one argument and wraps the
        /// result as a String.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod getAttribute_mid18 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod setAttribute_mid19 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod removeAttribute_mid20 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
        /// <summary>
        /// Two String parameters in this order. getAttributeNS forwards arg0 into the first slot
        /// and arg1 into the second, so the C# argument order must match the Java method's
        /// parameter order.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod getAttributeNS_mid21 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getAttributeNode_mid22 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        private static readonly global::Caffeine.Jni.JMethod getAttributeNodeNS_mid23 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        private static readonly global::Caffeine.Jni.JMethod getElementsByTagName_mid24 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        private static readonly global::Caffeine.Jni.JMethod getElementsByTagNameNS_mid25 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        private static readonly global::Caffeine.Jni.JMethod getSchemaTypeInfo_mid26 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
        private static readonly global::Caffeine.Jni.JMethod getTagName_mid27 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
        /// <summary>
        /// Z is the JNI code for boolean. Every handle whose descriptor ends in Z is called through
        /// CallBoolean, and its value goes straight back as a C# bool.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod hasAttribute_mid28 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
        private static readonly global::Caffeine.Jni.JMethod hasAttributeNS_mid29 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
        private static readonly global::Caffeine.Jni.JMethod removeAttributeNS_mid30 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod removeAttributeNode_mid31 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        private static readonly global::Caffeine.Jni.JMethod setAttributeNS_mid32 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod setAttributeNode_mid33 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        private static readonly global::Caffeine.Jni.JMethod setAttributeNodeNS_mid34 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        /// <summary>
        /// (Ljava/lang/String;Z)V means a String and a boolean go in and nothing comes out. The C#
        /// bool argument of setIdAttribute fills the Z position.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod setIdAttribute_mid35 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
        private static readonly global::Caffeine.Jni.JMethod setIdAttributeNS_mid36 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
        private static readonly global::Caffeine.Jni.JMethod setIdAttributeNode_mid37 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
        private static readonly global::Caffeine.Jni.JMethod normalize_mid38 = clazz.GetMethod("normalize", "()V");
        private static readonly global::Caffeine.Jni.JMethod isSupported_mid39 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
        private static readonly global::Caffeine.Jni.JMethod getAttributes_mid40 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
        private static readonly global::Caffeine.Jni.JMethod removeChild_mid41 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod getLocalName_mid42 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod appendChild_mid43 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod setNodeValue_mid44 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod cloneNode_mid45 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
        /// <summary>
        /// S is the JNI code for short, matching the C# short that CallShort returns. getNodeType
        /// below uses the same return code.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod compareDocumentPosition_mid46 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
        private static readonly global::Caffeine.Jni.JMethod getBaseURI_mid47 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getChildNodes_mid48 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
        private static readonly global::Caffeine.Jni.JMethod getFeature_mid49 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        private static readonly global::Caffeine.Jni.JMethod getFirstChild_mid50 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod getLastChild_mid51 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod getNamespaceURI_mid52 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getNextSibling_mid53 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod getNodeName_mid54 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getNodeType_mid55 = clazz.GetMethod("getNodeType", "()S");
        private static readonly global::Caffeine.Jni.JMethod getNodeValue_mid56 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getOwnerDocument_mid57 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
        private static readonly global::Caffeine.Jni.JMethod getParentNode_mid58 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod getPrefix_mid59 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getPreviousSibling_mid60 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod getTextContent_mid61 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod getUserData_mid62 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
        private static readonly global::Caffeine.Jni.JMethod hasAttributes_mid63 = clazz.GetMethod("hasAttributes", "()Z");
        private static readonly global::Caffeine.Jni.JMethod hasChildNodes_mid64 = clazz.GetMethod("hasChildNodes", "()Z");
        private static readonly global::Caffeine.Jni.JMethod insertBefore_mid65 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod isDefaultNamespace_mid66 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
        private static readonly global::Caffeine.Jni.JMethod isEqualNode_mid67 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
        private static readonly global::Caffeine.Jni.JMethod isSameNode_mid68 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
        private static readonly global::Caffeine.Jni.JMethod lookupNamespaceURI_mid69 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod lookupPrefix_mid70 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
        private static readonly global::Caffeine.Jni.JMethod replaceChild_mid71 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        private static readonly global::Caffeine.Jni.JMethod setPrefix_mid72 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
        private static readonly global::Caffeine.Jni.JMethod setTextContent_mid73 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
        /// <summary>
        /// Three parameters (String, Object, UserDataHandler) and an Object result. setUserData
        /// passes its three arguments to CallObject in exactly this order.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod setUserData_mid74 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        #pragma warning restore 628

        /// <summary>
        /// Wraps an existing Java reference rather than creating a Java object, and hands it to the
        /// base java.lang.Object, which holds all the per-instance state. The method handles come
        /// from the HTMLMetaElement class, so under JNI the reference passed here has to be an
        /// instance of that class, or of a subclass, for the forwarded calls to be valid.
        /// </summary>
        public HTMLMetaElementJNIImpl(global::Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the class handle resolved during static initialization. It is the same object
        /// for every caller and every instance, because the backing field is static and readonly.
        /// </summary>
        public static global::Caffeine.Jni.JClass JClass { get { return clazz; } }

        /// <summary>
        /// Pattern used by every String-returning method: call the handle through CallObject with
        /// this wrapper as receiver, then wrap the returned reference in a new java.lang.String.
        /// The null assigned to __return is always overwritten before the return. If the call
        /// throws, the exception leaves the method before the assignment.
        /// </summary>
        public global::java.lang.String getName() {
            global::java.lang.String __return = null;
            // Each call builds a new C# wrapper, so two calls return two distinct objects even
            // when the Java side returns the same string, and reference equality between them does
            // not hold.
            __return = new java.lang.String(getName_mid0.CallObject(this));
            return __return;
        }

        /// <summary>
        /// Pattern shared by every setter and the other void methods: the receiver and then the
        /// arguments go to CallVoid in declaration order, and nothing comes back. The effect shows
        /// up only on the Java object, since this class keeps no copy of the value.
        /// </summary>
        public void setName(global::java.lang.String arg0) 
        {
            setName_mid1.CallVoid(this, arg0);
        }

        public global::java.lang.String getScheme() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getScheme_mid2.CallObject(this));
            return __return;
        }

        public global::java.lang.String getContent() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getContent_mid3.CallObject(this));
            return __return;
        }

        public void setScheme(global::java.lang.String arg0) 
        {
            setScheme_mid4.CallVoid(this, arg0);
        }

        public void setContent(global::java.lang.String arg0) 
        {
            setContent_mid5.CallVoid(this, arg0);
        }

        public global::java.lang.String getHttpEquiv() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getHttpEquiv_mid6.CallObject(this));
            return __return;
        }

        public void setHttpEquiv(global::java.lang.String arg0) 
        {
            setHttpEquiv_mid7.CallVoid(this, arg0);
        }

        public global::java.lang.String getId() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getId_mid8.CallObject(this));
            return __return;
        }

        public global::java.lang.String getClassName() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getClassName_mid9.CallObject(this));
            return __return;
        }

        public void setId(global::java.lang.String arg0) 
        {
            setId_mid10.CallVoid(this, arg0);
        }

        public global::java.lang.String getTitle() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getTitle_mid11.CallObject(this));
            return __return;
        }

        public void setTitle(global::java.lang.String arg0) 
        {
            setTitle_mid12.CallVoid(this, arg0);
        }

        public void setClassName(global::java.lang.String arg0) 
        {
            setClassName_mid13.CallVoid(this, arg0);
        }

        public void setLang(global::java.lang.String arg0) 
        {
            setLang_mid14.CallVoid(this, arg0);
        }

        public void setDir(global::java.lang.String arg0) 
        {
            setDir_mid15.CallVoid(this, arg0);
        }

        public global::java.lang.String getDir() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getDir_mid16.CallObject(this));
            return __return;
        }

        public global::java.lang.String getLang() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getLang_mid17.CallObject(this));
            return __return;
        }

        /// <summary>
        /// The call mirrors the descriptor (Ljava/lang/String;)Ljava/lang/String;: this as
        /// receiver, arg0 in the single String slot, and the String result wrapped the same way as
        /// in the getters.
        /// </summary>
        public global::java.lang.String getAttribute(global::java.lang.String arg0) {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getAttribute_mid18.CallObject(this, arg0));
            return __return;
        }

        public void setAttribute(global::java.lang.String arg0, global::java.lang.String arg1) 
        {
            setAttribute_mid19.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(global::java.lang.String arg0) 
        {
            removeAttribute_mid20.CallVoid(this, arg0);
        }

        /// <summary>
        /// arg0 and arg1 fill the two String slots of the descriptor in order. Which one is the
        /// namespace and which the local name is fixed by the Java method, not by this forwarding
        /// code.
        /// </summary>
        public global::java.lang.String getAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getAttributeNS_mid21.CallObject(this, arg0, arg1));
            return __return;
        }

        /// <summary>
        /// An object result of interface type is wrapped in the matching JNIImpl class: Attr here
        /// becomes AttrJNIImpl, just as NodeList becomes NodeListJNIImpl and TypeInfo, NamedNodeMap
        /// and Document get their own wrappers. Callers therefore receive the declared interface
        /// rather than a bare Object.
        /// </summary>
        public global::org.w3c.dom.Attr getAttributeNode(global::java.lang.String arg0) {
            global::org.w3c.dom.Attr __return = null;
            __return = new AttrJNIImpl(getAttributeNode_mid22.CallObject(this, arg0));
            return __return;
        }

        public global::org.w3c.dom.Attr getAttributeNodeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
            global::org.w3c.dom.Attr __return = null;
            __return = new AttrJNIImpl(getAttributeNodeNS_mid23.CallObject(this, arg0, arg1));
            return __return;
        }

        /// <summary>
        /// The returned list is wrapped as a NodeListJNIImpl around whatever reference the Java
        /// call produced. A new wrapper is built on each call.
        /// </summary>
        public global::org.w3c.dom.NodeList getElementsByTagName(global::java.lang.String arg0) {
            global::org.w3c.dom.NodeList __return = null;
            __return = new NodeListJNIImpl(getElementsByTagName_mid24.CallObject(this, arg0));
            return __return;
        }

        public global::org.w3c.dom.NodeList getElementsByTagNameNS(global::java.lang.String arg0, global::java.lang.String arg1) {
            global::org.w3c.dom.NodeList __return = null;
            __return = new NodeListJNIImpl(getElementsByTagNameNS_mid25.CallObject(this, arg0, arg1));
            return __return;
        }

        public global::org.w3c.dom.TypeInfo getSchemaTypeInfo() {
            global::org.w3c.dom.TypeInfo __return = null;
            __return = new TypeInfoJNIImpl(getSchemaTypeInfo_mid26.CallObject(this));
            return __return;
        }

        public global::java.lang.String getTagName() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getTagName_mid27.CallObject(this));
            return __return;
        }

        /// <summary>
        /// A primitive result needs no wrapping. CallBoolean's value is returned directly, and the
        /// false default is never what comes back once the call completes.
        /// </summary>
        public bool hasAttribute(global::java.lang.String arg0) {
            bool __return = false;
            __return = hasAttribute_mid28.CallBoolean(this, arg0);
            return __return;
        }

        public bool hasAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
            bool __return = false;
            __return = hasAttributeNS_mid29.CallBoolean(this, arg0, arg1);
            return __return;
        }

        public void removeAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) 
        {
            removeAttributeNS_mid30.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// arg0 is forwarded as the Attr interface reference. The result is always a new
        /// AttrJNIImpl, so even if the Java side returns the very attribute that was passed in, the
        /// C# object returned differs from arg0.
        /// </summary>
        public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0) {
            global::org.w3c.dom.Attr __return = null;
            __return = new AttrJNIImpl(removeAttributeNode_mid31.CallObject(this, arg0));
            return __return;
        }

        public void setAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2) 
        {
            setAttributeNS_mid32.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// Same wrapping rule as removeAttributeNode: whatever Attr the Java method returns gets a
        /// fresh AttrJNIImpl, distinct from arg0 as a C# object.
        /// </summary>
        public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0) {
            global::org.w3c.dom.Attr __return = null;
            __return = new AttrJNIImpl(setAttributeNode_mid33.CallObject(this, arg0));
            return __return;
        }

        public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0) {
            global::org.w3c.dom.Attr __return = null;
            __return = new AttrJNIImpl(setAttributeNodeNS_mid34.CallObject(this, arg0));
            return __return;
        }

        /// <summary>
        /// The C# bool is passed straight through as the Z argument, after the String, in
        /// descriptor order.
        /// </summary>
        public void setIdAttribute(global::java.lang.String arg0, bool arg1) 
        {
            setIdAttribute_mid35.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Three arguments in descriptor order: two Strings, then the boolean for the Z slot.
        /// </summary>
        public void setIdAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, bool arg2) 
        {
            setIdAttributeNS_mid36.CallVoid(this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1) 
        {
            setIdAttributeNode_mid37.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The descriptor ()V takes no arguments, so only the receiver is forwarded. Any change
        /// happens within the Java node's subtree.
        /// </summary>
        public void normalize() 
        {
            normalize_mid38.CallVoid(this);
        }

        public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1) {
            bool __return = false;
            __return = isSupported_mid39.CallBoolean(this, arg0, arg1);
            return __return;
        }

        /// <summary>
        /// The attribute map is wrapped as a NamedNodeMapJNIImpl. It is built anew on each call, so
        /// holding one wrapper does not tie it to later calls.
        /// </summary>
        public global::org.w3c.dom.NamedNodeMap getAttributes() {
            global::org.w3c.dom.NamedNodeMap __return = null;
            __return = new NamedNodeMapJNIImpl(getAttributes_mid40.CallObject(this));
            return __return;
        }

        /// <summary>
        /// Node results are always wrapped as NodeJNIImpl, whatever kind of node the Java side
        /// returns. Removing an element child therefore yields a generic node wrapper, and a test
        /// against HTMLMetaElementJNIImpl on the result will not match.
        /// </summary>
        public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0) {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(removeChild_mid41.CallObject(this, arg0));
            return __return;
        }

        public global::java.lang.String getLocalName() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getLocalName_mid42.CallObject(this));
            return __return;
        }

        /// <summary>
        /// The appended node comes back as a NodeJNIImpl wrapper, a separate C# object from arg0
        /// even when the Java side returns the same node.
        /// </summary>
        public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0) {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(appendChild_mid43.CallObject(this, arg0));
            return __return;
        }

        public void setNodeValue(global::java.lang.String arg0) 
        {
            setNodeValue_mid44.CallVoid(this, arg0);
        }

        /// <summary>
        /// The C# bool fills the Z slot of (Z)Lorg/w3c/dom/Node;. The clone is wrapped as a generic
        /// NodeJNIImpl even though the Java copy is a meta element, so meta-specific methods such
        /// as getContent are not reachable through the returned C# type.
        /// </summary>
        public global::org.w3c.dom.Node cloneNode(bool arg0) {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(cloneNode_mid45.CallObject(this, arg0));
            return __return;
        }

        /// <summary>
        /// The short from CallShort is returned unchanged. Its bits are produced entirely by the
        /// Java implementation, and this wrapper does not interpret them.
        /// </summary>
        public short compareDocumentPosition(global::org.w3c.dom.Node arg0) {
            short __return = 0;
            __return = compareDocumentPosition_mid46.CallShort(this, arg0);
            return __return;
        }

        public global::java.lang.String getBaseURI() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getBaseURI_mid47.CallObject(this));
            return __return;
        }

        /// <summary>
        /// Child nodes come back as a NodeListJNIImpl. Each call wraps a new reference from the
        /// Java side.
        /// </summary>
        public global::org.w3c.dom.NodeList getChildNodes() {
            global::org.w3c.dom.NodeList __return = null;
            __return = new NodeListJNIImpl(getChildNodes_mid48.CallObject(this));
            return __return;
        }

        /// <summary>
        /// A result typed as Object on the Java side is wrapped in a base java.lang.Object, so the
        /// C# type keeps none of the Java object's runtime type. getUserData and setUserData do the
        /// same.
        /// </summary>
        public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1) {
            global::java.lang.Object __return = null;
            __return = new java.lang.Object(getFeature_mid49.CallObject(this, arg0, arg1));
            return __return;
        }

        /// <summary>
        /// Same NodeJNIImpl wrapping as the other Node-returning methods, so an element child
        /// appears here as a generic node wrapper.
        /// </summary>
        public global::org.w3c.dom.Node getFirstChild() {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(getFirstChild_mid50.CallObject(this));
            return __return;
        }

        public global::org.w3c.dom.Node getLastChild() {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(getLastChild_mid51.CallObject(this));
            return __return;
        }

        public global::java.lang.String getNamespaceURI() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getNamespaceURI_mid52.CallObject(this));
            return __return;
        }

        public global::org.w3c.dom.Node getNextSibling() {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(getNextSibling_mid53.CallObject(this));
            return __return;
        }

        public global::java.lang.String getNodeName() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getNodeName_mid54.CallObject(this));
            return __return;
        }

        /// <summary>
        /// Returns the JNI short directly. For this element the value is whatever the Java node
        /// reports, typically the DOM element node code.
        /// </summary>
        public short getNodeType() {
            short __return = 0;
            __return = getNodeType_mid55.CallShort(this);
            return __return;
        }

        public global::java.lang.String getNodeValue() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getNodeValue_mid56.CallObject(this));
            return __return;
        }

        /// <summary>
        /// The owning document is wrapped as a DocumentJNIImpl, the only method here that builds
        /// that wrapper type.
        /// </summary>
        public global::org.w3c.dom.Document getOwnerDocument() {
            global::org.w3c.dom.Document __return = null;
            __return = new DocumentJNIImpl(getOwnerDocument_mid57.CallObject(this));
            return __return;
        }

        /// <summary>
        /// The parent comes back through the same generic NodeJNIImpl wrapping as the sibling and
        /// child accessors.
        /// </summary>
        public global::org.w3c.dom.Node getParentNode() {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(getParentNode_mid58.CallObject(this));
            return __return;
        }

        public global::java.lang.String getPrefix() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getPrefix_mid59.CallObject(this));
            return __return;
        }

        public global::org.w3c.dom.Node getPreviousSibling() {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(getPreviousSibling_mid60.CallObject(this));
            return __return;
        }

        public global::java.lang.String getTextContent() {
            global::java.lang.String __return = null;
            __return = new java.lang.String(getTextContent_mid61.CallObject(this));
            return __return;
        }

        /// <summary>
        /// arg0 is forwarded as the key. The stored value comes back as a plain java.lang.Object
        /// wrapper, whatever its Java class.
        /// </summary>
        public global::java.lang.Object getUserData(global::java.lang.String arg0) {
            global::java.lang.Object __return = null;
            __return = new java.lang.Object(getUserData_mid62.CallObject(this, arg0));
            return __return;
        }

        public bool hasAttributes() {
            bool __return = false;
            __return = hasAttributes_mid63.CallBoolean(this);
            return __return;
        }

        public bool hasChildNodes() {
            bool __return = false;
            __return = hasChildNodes_mid64.CallBoolean(this);
            return __return;
        }

        /// <summary>
        /// arg0 and arg1 fill the first and second Node slots of the descriptor in that order: the
        /// node to insert, then the reference child. Swapping them at the call would change which
        /// node moves.
        /// </summary>
        public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1) {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(insertBefore_mid65.CallObject(this, arg0, arg1));
            return __return;
        }

        public bool isDefaultNamespace(global::java.lang.String arg0) {
            bool __return = false;
            __return = isDefaultNamespace_mid66.CallBoolean(this, arg0);
            return __return;
        }

        /// <summary>
        /// Forwards arg0 and returns the Java boolean as is. Any structural comparison happens on
        /// the Java side, not between C# wrappers.
        /// </summary>
        public bool isEqualNode(global::org.w3c.dom.Node arg0) {
            bool __return = false;
            __return = isEqualNode_mid67.CallBoolean(this, arg0);
            return __return;
        }

        /// <summary>
        /// Identity is decided on the Java objects, so two distinct C# wrappers around the same
        /// Java node can still yield true here.
        /// </summary>
        public bool isSameNode(global::org.w3c.dom.Node arg0) {
            bool __return = false;
            __return = isSameNode_mid68.CallBoolean(this, arg0);
            return __return;
        }

        public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0) {
            global::java.lang.String __return = null;
            __return = new java.lang.String(lookupNamespaceURI_mid69.CallObject(this, arg0));
            return __return;
        }

        public global::java.lang.String lookupPrefix(global::java.lang.String arg0) {
            global::java.lang.String __return = null;
            __return = new java.lang.String(lookupPrefix_mid70.CallObject(this, arg0));
            return __return;
        }

        /// <summary>
        /// The first argument is the new child and the second the child being replaced, in
        /// descriptor order. The returned node is wrapped as NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1) {
            global::org.w3c.dom.Node __return = null;
            __return = new NodeJNIImpl(replaceChild_mid71.CallObject(this, arg0, arg1));
            return __return;
        }

        public void setPrefix(global::java.lang.String arg0) 
        {
            setPrefix_mid72.CallVoid(this, arg0);
        }

        /// <summary>
        /// Forwards the text unchanged through CallVoid. The effect on existing children is decided
        /// entirely by the Java method.
        /// </summary>
        public void setTextContent(global::java.lang.String arg0) 
        {
            setTextContent_mid73.CallVoid(this, arg0);
        }

        /// <summary>
        /// The three arguments are forwarded in descriptor order. The previous value that the Java
        /// side returns is wrapped as a plain java.lang.Object, so its C# type carries no more than
        /// Object.
        /// </summary>
        public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2) {
            global::java.lang.Object __return = null;
            __return = new java.lang.Object(setUserData_mid74.CallObject(this, arg0, arg1, arg2));
            return __return;
        }
    }
}
