/*
 * Exposes Java SAX and DOM types to C# as proxy classes that forward every call into a Java VM
 * through Caffeine.Jni. Each class's static constructor resolves its Java class by slash-separated
 * name and caches one handle per member, keyed by a JVM type descriptor. Each instance method then
 * packs its arguments into an object array in Java parameter order and invokes the cached handle
 * with this instance as the target. Void methods use CallVoid, int results CallInt, and object
 * results come back through CallObject and are wrapped in a fresh C# proxy. DefaultHandler and
 * DefaultHandler2 can create new Java objects, while the sealed JNIImpl classes only wrap
 * references obtained elsewhere.
 */
using Caffeine.Jni;
namespace org.xml.sax.helpers {
	/// <summary>
	/// Proxy for the Java SAX base handler. Unlike the sealed JNIImpl wrappers, it is unsealed and
	/// its members are virtual, so C# code can subclass it. The protected constructor lets a
	/// subclass construct its own Java class instead of this one.
	/// </summary>
	public class DefaultHandler : java.lang.Object, org.xml.sax.EntityResolver, org.xml.sax.DTDHandler, org.xml.sax.ContentHandler, org.xml.sax.ErrorHandler {
		/// <summary>
		/// Resolved once in the static constructor and returned by the JClass property; every
		/// handle below is looked up on this class.
		/// </summary>
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod error_mid0;
		private static readonly JMethod warning_mid1;
		private static readonly JMethod endElement_mid2;
		private static readonly JMethod startElement_mid3;
		private static readonly JMethod characters_mid4;
		private static readonly JMethod startDocument_mid5;
		private static readonly JMethod endDocument_mid6;
		private static readonly JMethod endPrefixMapping_mid7;
		private static readonly JMethod fatalError_mid8;
		private static readonly JMethod ignorableWhitespace_mid9;
		private static readonly JMethod notationDecl_mid10;
		private static readonly JMethod processingInstruction_mid11;
		private static readonly JMethod resolveEntity_mid12;
		private static readonly JMethod setDocumentLocator_mid13;
		private static readonly JMethod skippedEntity_mid14;
		private static readonly JMethod startPrefixMapping_mid15;
		private static readonly JMethod unparsedEntityDecl_mid16;
		/// <summary>
		/// Runs once before the type is first used, so descriptor lookups cost nothing per call.
		/// Descriptors must match the Java signatures exactly: for example "([CII)V" reads as a
		/// char array and two ints, returning void. If any lookup throws here, the type cannot be
		/// used for the rest of the process, and later uses fail with TypeInitializationException.
		/// </summary>
		static DefaultHandler() {
			clazz = JClass.ForName("org/xml/sax/helpers/DefaultHandler");
			// The "()V" descriptor selects the no-argument Java constructor that the public
			// parameterless constructor below invokes.
			ctor0 = clazz.GetConstructor("()V");
			error_mid0 = clazz.GetMethod("error", "(Lorg/xml/sax/SAXParseException;)V");
			warning_mid1 = clazz.GetMethod("warning", "(Lorg/xml/sax/SAXParseException;)V");
			endElement_mid2 = clazz.GetMethod("endElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			startElement_mid3 = clazz.GetMethod("startElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Lorg/xml/sax/Attributes;)V");
			characters_mid4 = clazz.GetMethod("characters", "([CII)V");
			startDocument_mid5 = clazz.GetMethod("startDocument", "()V");
			endDocument_mid6 = clazz.GetMethod("endDocument", "()V");
			endPrefixMapping_mid7 = clazz.GetMethod("endPrefixMapping", "(Ljava/lang/String;)V");
			fatalError_mid8 = clazz.GetMethod("fatalError", "(Lorg/xml/sax/SAXParseException;)V");
			ignorableWhitespace_mid9 = clazz.GetMethod("ignorableWhitespace", "([CII)V");
			notationDecl_mid10 = clazz.GetMethod("notationDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			processingInstruction_mid11 = clazz.GetMethod("processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
			resolveEntity_mid12 = clazz.GetMethod("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
			setDocumentLocator_mid13 = clazz.GetMethod("setDocumentLocator", "(Lorg/xml/sax/Locator;)V");
			skippedEntity_mid14 = clazz.GetMethod("skippedEntity", "(Ljava/lang/String;)V");
			startPrefixMapping_mid15 = clazz.GetMethod("startPrefixMapping", "(Ljava/lang/String;Ljava/lang/String;)V");
			unparsedEntityDecl_mid16 = clazz.GetMethod("unparsedEntityDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
		}
		/// <summary>
		/// Creates a new Java object by calling the cached no-argument constructor with an empty
		/// argument array.
		/// </summary>
		public DefaultHandler()
			: base(ctor0, new object[0]) {
		}
		/// <summary>
		/// Lets a subclass pass its own Java constructor handle and arguments. DefaultHandler2 uses
		/// this so that the object it creates is of its own Java class.
		/// </summary>
		protected DefaultHandler(JConstructor ctr, params object[] args)
			: base(ctr, args) {
		}
		/// <summary>
		/// Wraps an existing Java object without constructing a new one.
		/// </summary>
		public DefaultHandler(JObject other)
			: base(other) {
		}
		/// <summary>
		/// Static, so each proxy class exposes its own cached Java class. DefaultHandler2 hides
		/// this property with one of the same name that returns its own class.
		/// </summary>
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Like every forwarding method here, it fills an array whose length equals the
		/// descriptor's parameter count, keeps Java parameter order, and calls the cached handle
		/// with this instance as the target.
		/// </summary>
		public virtual void error(org.xml.sax.SAXParseException arg0) {
			JMethod method0 = error_mid0;
			DefaultHandler obj0 = this;
			object[] args0 = new object[1];
			args0[0] = arg0;
			method0.CallVoid(obj0, args0);
		}
		public virtual void warning(org.xml.sax.SAXParseException arg0) {
			JMethod method0 = warning_mid1;
			DefaultHandler obj0 = this;
			object[] args0 = new object[1];
			args0[0] = arg0;
			method0.CallVoid(obj0, args0);
		}
		public virtual void endElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
			JMethod method0 = endElement_mid2;
			DefaultHandler obj0 = this;
			object[] args0 = new object[3];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			method0.CallVoid(obj0, args0);
		}
		public virtual void startElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, org.xml.sax.Attributes arg3) {
			JMethod method0 = startElement_mid3;
			DefaultHandler obj0 = this;
			object[] args0 = new object[4];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			args0[3] = arg3;
			method0.CallVoid(obj0, args0);
		}
		/// <summary>
		/// The two ints follow the SAX start-and-length convention. For example, characters(buf, 4,
		/// 3) sends {buf, 4, 3}, with both ints boxed, matching the "([CII)V" descriptor.
		/// </summary>
		public virtual void characters(char[] arg0, int arg1, int arg2) {
			JMethod method0 = characters_mid4;
			DefaultHandler obj0 = this;
			object[] args0 = new object[3];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			method0.CallVoid(obj0, args0);
		}
		/// <summary>
		/// No-argument methods skip the local variables and pass an empty array straight to
		/// CallVoid.
		/// </summary>
		public virtual void startDocument() {
			startDocument_mid5.CallVoid(this, new object[0]);
		}
		public virtual void endDocument() {
			endDocument_mid6.CallVoid(this, new object[0]);
		}
		public virtual void endPrefixMapping(java.lang.String arg0) {
			JMethod method0 = endPrefixMapping_mid7;
			DefaultHandler obj0 = this;
			object[] args0 = new object[1];
			args0[0] = arg0;
			method0.CallVoid(obj0, args0);
		}
		public virtual void fatalError(org.xml.sax.SAXParseException arg0) {
			JMethod method0 = fatalError_mid8;
			DefaultHandler obj0 = this;
			object[] args0 = new object[1];
			args0[0] = arg0;
			method0.CallVoid(obj0, args0);
		}
		/// <summary>
		/// Uses the same descriptor and argument layout as characters: buffer, start, length.
		/// </summary>
		public virtual void ignorableWhitespace(char[] arg0, int arg1, int arg2) {
			JMethod method0 = ignorableWhitespace_mid9;
			DefaultHandler obj0 = this;
			object[] args0 = new object[3];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			method0.CallVoid(obj0, args0);
		}
		public virtual void notationDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
			JMethod method0 = notationDecl_mid10;
			DefaultHandler obj0 = this;
			object[] args0 = new object[3];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			method0.CallVoid(obj0, args0);
		}
		public virtual void processingInstruction(java.lang.String arg0, java.lang.String arg1) {
			JMethod method0 = processingInstruction_mid11;
			DefaultHandler obj0 = this;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			method0.CallVoid(obj0, args0);
		}
		/// <summary>
		/// The Java return value from CallObject is always wrapped in a new InputSource proxy, so
		/// every call yields a distinct C# object.
		/// </summary>
		public virtual org.xml.sax.InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1) {
			JMethod method0 = resolveEntity_mid12;
			DefaultHandler obj0 = this;
			org.xml.sax.InputSource rtrnVal;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			rtrnVal = new org.xml.sax.InputSource(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
		public virtual void setDocumentLocator(org.xml.sax.Locator arg0) {
			JMethod method0 = setDocumentLocator_mid13;
			DefaultHandler obj0 = this;
			object[] args0 = new object[1];
			args0[0] = arg0;
			method0.CallVoid(obj0, args0);
		}
		public virtual void skippedEntity(java.lang.String arg0) {
			JMethod method0 = skippedEntity_mid14;
			DefaultHandler obj0 = this;
			object[] args0 = new object[1];
			args0[0] = arg0;
			method0.CallVoid(obj0, args0);
		}
		public virtual void startPrefixMapping(java.lang.String arg0, java.lang.String arg1) {
			JMethod method0 = startPrefixMapping_mid15;
			DefaultHandler obj0 = this;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			method0.CallVoid(obj0, args0);
		}
		/// <summary>
		/// Sends four string arguments, matching the four Ljava/lang/String; entries in its
		/// descriptor. Reordering these assignments would swap the values Java receives without any
		/// type error.
		/// </summary>
		public virtual void unparsedEntityDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3) {
			JMethod method0 = unparsedEntityDecl_mid16;
			DefaultHandler obj0 = this;
			object[] args0 = new object[4];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			args0[3] = arg3;
			method0.CallVoid(obj0, args0);
		}
	}
}
namespace org.xml.sax.ext {
	/// <summary>
	/// Extends the handler proxy with the SAX extension callbacks. It passes its own constructor
	/// handle up through the protected base constructor, so new instances are Java objects of this
	/// class, and its method handles are looked up on this class.
	/// </summary>
	public class DefaultHandler2 : org.xml.sax.helpers.DefaultHandler, org.xml.sax.ext.LexicalHandler, org.xml.sax.ext.DeclHandler, org.xml.sax.ext.EntityResolver2, org.xml.sax.EntityResolver {
		/// <summary>
		/// These fields shadow the base class's private fields of the same names, so each class
		/// keeps its own handle table.
		/// </summary>
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod comment_mid0;
		private static readonly JMethod resolveEntity_mid1;
		private static readonly JMethod endCDATA_mid2;
		private static readonly JMethod endDTD_mid3;
		private static readonly JMethod endEntity_mid4;
		private static readonly JMethod startCDATA_mid5;
		private static readonly JMethod startDTD_mid6;
		private static readonly JMethod startEntity_mid7;
		private static readonly JMethod attributeDecl_mid8;
		private static readonly JMethod elementDecl_mid9;
		private static readonly JMethod externalEntityDecl_mid10;
		private static readonly JMethod internalEntityDecl_mid11;
		private static readonly JMethod getExternalSubset_mid12;
		private static readonly JMethod resolveEntity_mid13;
		/// <summary>
		/// Looks up two resolveEntity handles, one with four string parameters and one with two.
		/// Only their descriptors tell them apart, so each must stay paired with the field that its
		/// C# overload reads.
		/// </summary>
		static DefaultHandler2() {
			clazz = JClass.ForName("org/xml/sax/ext/DefaultHandler2");
			ctor0 = clazz.GetConstructor("()V");
			comment_mid0 = clazz.GetMethod("comment", "([CII)V");
			resolveEntity_mid1 = clazz.GetMethod("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
			endCDATA_mid2 = clazz.GetMethod("endCDATA", "()V");
			endDTD_mid3 = clazz.GetMethod("endDTD", "()V");
			endEntity_mid4 = clazz.GetMethod("endEntity", "(Ljava/lang/String;)V");
			startCDATA_mid5 = clazz.GetMethod("startCDATA", "()V");
			startDTD_mid6 = clazz.GetMethod("startDTD", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			startEntity_mid7 = clazz.GetMethod("startEntity", "(Ljava/lang/String;)V");
			attributeDecl_mid8 = clazz.GetMethod("attributeDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			elementDecl_mid9 = clazz.GetMethod("elementDecl", "(Ljava/lang/String;Ljava/lang/String;)V");
			externalEntityDecl_mid10 = clazz.GetMethod("externalEntityDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			internalEntityDecl_mid11 = clazz.GetMethod("internalEntityDecl", "(Ljava/lang/String;Ljava/lang/String;)V");
			getExternalSubset_mid12 = clazz.GetMethod("getExternalSubset", "(Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
			resolveEntity_mid13 = clazz.GetMethod("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
		}
		public DefaultHandler2()
			: base(ctor0, new object[0]) {
		}
		protected DefaultHandler2(JConstructor ctr, params object[] args)
			: base(ctr, args) {
		}
		public DefaultHandler2(JObject other)
			: base(other) {
		}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Uses the same buffer, start and length layout as characters, with the "([CII)V"
		/// descriptor.
		/// </summary>
		public virtual void comment(char[] arg0, int arg1, int arg2) {
			JMethod method0 = comment_mid0;
			DefaultHandler2 obj0 = this;
			object[] args0 = new object[3];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			method0.CallVoid(obj0, args0);
		}
		/// <summary>
		/// C# overload resolution chooses this version by argument count. It uses
		/// resolveEntity_mid1, the four-parameter descriptor, and wraps the result in a new
		/// InputSource proxy.
		/// </summary>
		public virtual org.xml.sax.InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3) {
			JMethod method0 = resolveEntity_mid1;
			DefaultHandler2 obj0 = this;
			org.xml.sax.InputSource rtrnVal;
			object[] args0 = new object[4];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			args0[3] = arg3;
			rtrnVal = new org.xml.sax.InputSource(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
		/// <summary>
		/// Start and end callbacks with no arguments pass an empty array directly.
		/// </summary>
		public virtual void endCDATA() {
			endCDATA_mid2.CallVoid(this, new object[0]);
		}
		public virtual void endDTD() {
			endDTD_mid3.CallVoid(this, new object[0]);
		}
		public virtual void endEntity(java.lang.String arg0) {
			JMethod method0 = endEntity_mid4;
			DefaultHandler2 obj0 = this;
			object[] args0 = new object[1];
			args0[0] = arg0;
			method0.CallVoid(obj0, args0);
		}
		public virtual void startCDATA() {
			startCDATA_mid5.CallVoid(this, new object[0]);
		}
		public virtual void startDTD(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
			JMethod method0 = startDTD_mid6;
			DefaultHandler2 obj0 = this;
			object[] args0 = new object[3];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			method0.CallVoid(obj0, args0);
		}
		public virtual void startEntity(java.lang.String arg0) {
			JMethod method0 = startEntity_mid7;
			DefaultHandler2 obj0 = this;
			object[] args0 = new object[1];
			args0[0] = arg0;
			method0.CallVoid(obj0, args0);
		}
		/// <summary>
		/// Sends five strings in descriptor order, the longest argument list in this file.
		/// </summary>
		public virtual void attributeDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4) {
			JMethod method0 = attributeDecl_mid8;
			DefaultHandler2 obj0 = this;
			object[] args0 = new object[5];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			args0[3] = arg3;
			args0[4] = arg4;
			method0.CallVoid(obj0, args0);
		}
		public virtual void elementDecl(java.lang.String arg0, java.lang.String arg1) {
			JMethod method0 = elementDecl_mid9;
			DefaultHandler2 obj0 = this;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			method0.CallVoid(obj0, args0);
		}
		public virtual void externalEntityDecl(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
			JMethod method0 = externalEntityDecl_mid10;
			DefaultHandler2 obj0 = this;
			object[] args0 = new object[3];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			method0.CallVoid(obj0, args0);
		}
		public virtual void internalEntityDecl(java.lang.String arg0, java.lang.String arg1) {
			JMethod method0 = internalEntityDecl_mid11;
			DefaultHandler2 obj0 = this;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			method0.CallVoid(obj0, args0);
		}
		/// <summary>
		/// Wraps the returned reference in a new InputSource proxy, the same way both resolveEntity
		/// overloads do.
		/// </summary>
		public virtual org.xml.sax.InputSource getExternalSubset(java.lang.String arg0, java.lang.String arg1) {
			JMethod method0 = getExternalSubset_mid12;
			DefaultHandler2 obj0 = this;
			org.xml.sax.InputSource rtrnVal;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			rtrnVal = new org.xml.sax.InputSource(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
		/// <summary>
		/// Overrides the base two-argument version so the call goes through the handle looked up on
		/// this class instead of the one cached in DefaultHandler. Both handles name the same Java
		/// method and descriptor.
		/// </summary>
		public override org.xml.sax.InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1) {
			JMethod method0 = resolveEntity_mid13;
			DefaultHandler2 obj0 = this;
			org.xml.sax.InputSource rtrnVal;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			rtrnVal = new org.xml.sax.InputSource(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
	}
}
namespace org.xml.sax {
	/// <summary>
	/// Sealed wrapper around a Java object that implements the resolver interface. Its only
	/// constructor takes an existing JObject, so it never creates Java objects.
	/// </summary>
	sealed public class EntityResolverJNIImpl : java.lang.Object, org.xml.sax.EntityResolver {
		private static readonly JClass clazz;
		private static readonly JMethod resolveEntity_mid0;
		static EntityResolverJNIImpl() {
			// The handle is looked up on the interface type, the only Java type this wrapper
			// names.
			clazz = JClass.ForName("org/xml/sax/EntityResolver");
			resolveEntity_mid0 = clazz.GetMethod("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
		}
		public EntityResolverJNIImpl(JObject other)
			: base(other) {
		}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		public org.xml.sax.InputSource resolveEntity(java.lang.String arg0, java.lang.String arg1) {
			JMethod method0 = resolveEntity_mid0;
			EntityResolverJNIImpl obj0 = this;
			org.xml.sax.InputSource rtrnVal;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			rtrnVal = new org.xml.sax.InputSource(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
	}
}
namespace org.w3c.dom.xpath {
	/// <summary>
	/// Sealed wrapper over an existing Java evaluator object. Each method returns a new proxy
	/// around the Java result.
	/// </summary>
	sealed public class XPathEvaluatorJNIImpl : java.lang.Object, org.w3c.dom.xpath.XPathEvaluator {
		private static readonly JClass clazz;
		private static readonly JMethod evaluate_mid0;
		private static readonly JMethod createExpression_mid1;
		private static readonly JMethod createNSResolver_mid2;
		static XPathEvaluatorJNIImpl() {
			clazz = JClass.ForName("org/w3c/dom/xpath/XPathEvaluator");
			// In this descriptor, 'S' marks a Java short, which is why evaluate declares its
			// fourth parameter as a C# short.
			evaluate_mid0 = clazz.GetMethod("evaluate", "(Ljava/lang/String;Lorg/w3c/dom/Node;Lorg/w3c/dom/xpath/XPathNSResolver;SLjava/lang/Object;)Ljava/lang/Object;");
			createExpression_mid1 = clazz.GetMethod("createExpression", "(Ljava/lang/String;Lorg/w3c/dom/xpath/XPathNSResolver;)Lorg/w3c/dom/xpath/XPathExpression;");
			createNSResolver_mid2 = clazz.GetMethod("createNSResolver", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/xpath/XPathNSResolver;");
		}
		public XPathEvaluatorJNIImpl(JObject other)
			: base(other) {
		}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// The result is wrapped as a plain java.lang.Object proxy, even when the Java object
		/// returned has a more specific type.
		/// </summary>
		public java.lang.Object evaluate(java.lang.String arg0, org.w3c.dom.Node arg1, org.w3c.dom.xpath.XPathNSResolver arg2, short arg3, java.lang.Object arg4) {
			JMethod method0 = evaluate_mid0;
			XPathEvaluatorJNIImpl obj0 = this;
			java.lang.Object rtrnVal;
			object[] args0 = new object[5];
			args0[0] = arg0;
			args0[1] = arg1;
			args0[2] = arg2;
			args0[3] = arg3;
			args0[4] = arg4;
			rtrnVal = new java.lang.Object(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
		/// <summary>
		/// Declares the interface as its return type but constructs the concrete
		/// XPathExpressionJNIImpl wrapper around the returned reference.
		/// </summary>
		public org.w3c.dom.xpath.XPathExpression createExpression(java.lang.String arg0, org.w3c.dom.xpath.XPathNSResolver arg1) {
			JMethod method0 = createExpression_mid1;
			XPathEvaluatorJNIImpl obj0 = this;
			org.w3c.dom.xpath.XPathExpressionJNIImpl rtrnVal;
			object[] args0 = new object[2];
			args0[0] = arg0;
			args0[1] = arg1;
			rtrnVal = new org.w3c.dom.xpath.XPathExpressionJNIImpl(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
		/// <summary>
		/// Wraps the returned reference in a new XPathNSResolverJNIImpl on every call.
		/// </summary>
		public org.w3c.dom.xpath.XPathNSResolver createNSResolver(org.w3c.dom.Node arg0) {
			JMethod method0 = createNSResolver_mid2;
			XPathEvaluatorJNIImpl obj0 = this;
			org.w3c.dom.xpath.XPathNSResolverJNIImpl rtrnVal;
			object[] args0 = new object[1];
			args0[0] = arg0;
			rtrnVal = new org.w3c.dom.xpath.XPathNSResolverJNIImpl(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
	}
}
namespace org.w3c.dom.views {
	/// <summary>
	/// Sealed wrapper with a single forwarding getter.
	/// </summary>
	sealed public class AbstractViewJNIImpl : java.lang.Object, org.w3c.dom.views.AbstractView {
		private static readonly JClass clazz;
		private static readonly JMethod getDocument_mid0;
		static AbstractViewJNIImpl() {
			clazz = JClass.ForName("org/w3c/dom/views/AbstractView");
			getDocument_mid0 = clazz.GetMethod("getDocument", "()Lorg/w3c/dom/views/DocumentView;");
		}
		public AbstractViewJNIImpl(JObject other)
			: base(other) {
		}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Wraps the returned reference in a DocumentViewJNIImpl, matching the descriptor's
		/// declared return type.
		/// </summary>
		public org.w3c.dom.views.DocumentView getDocument() {
			org.w3c.dom.views.DocumentViewJNIImpl rtrnVal;
			rtrnVal = new org.w3c.dom.views.DocumentViewJNIImpl(getDocument_mid0.CallObject(this, new object[0]));
			return rtrnVal;
		}
	}
}
namespace org.w3c.dom.stylesheets {
	/// <summary>
	/// Sealed wrapper over an existing Java list object, with a length getter and an indexer
	/// method.
	/// </summary>
	sealed public class StyleSheetListJNIImpl : java.lang.Object, org.w3c.dom.stylesheets.StyleSheetList {
		private static readonly JClass clazz;
		private static readonly JMethod getLength_mid0;
		private static readonly JMethod item_mid1;
		static StyleSheetListJNIImpl() {
			clazz = JClass.ForName("org/w3c/dom/stylesheets/StyleSheetList");
			getLength_mid0 = clazz.GetMethod("getLength", "()I");
			item_mid1 = clazz.GetMethod("item", "(I)Lorg/w3c/dom/stylesheets/StyleSheet;");
		}
		public StyleSheetListJNIImpl(JObject other)
			: base(other) {
		}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Primitive int results come back directly through CallInt, with no proxy object.
		/// </summary>
		public int getLength() {
			int rtrnVal;
			rtrnVal = getLength_mid0.CallInt(this, new object[0]);
			return rtrnVal;
		}
		/// <summary>
		/// The index is boxed into the argument array as an int, matching the "(I)" descriptor.
		/// Every call wraps the returned StyleSheet in a new StyleSheetJNIImpl, so two calls with
		/// the same index give two distinct C# objects.
		/// </summary>
		public org.w3c.dom.stylesheets.StyleSheet item(int arg0) {
			JMethod method0 = item_mid1;
			StyleSheetListJNIImpl obj0 = this;
			org.w3c.dom.stylesheets.StyleSheetJNIImpl rtrnVal;
			object[] args0 = new object[1];
			args0[0] = arg0;
			rtrnVal = new org.w3c.dom.stylesheets.StyleSheetJNIImpl(method0.CallObject(obj0, args0));
			return rtrnVal;
		}
	}
}
namespace org.w3c.dom.ranges {
	/// <summary>
	/// Sealed wrapper exposing one factory method.
	/// </summary>
	sealed public class DocumentRangeJNIImpl : java.lang.Object, org.w3c.dom.ranges.DocumentRange {
		private static readonly JClass clazz;
		private static readonly JMethod createRange_mid0;
		static DocumentRangeJNIImpl() {
			clazz = JClass.ForName("org/w3c/dom/ranges/DocumentRange");
			createRange_mid0 = clazz.GetMethod("createRange", "()Lorg/w3c/dom/ranges/Range;");
		}
		public DocumentRangeJNIImpl(JObject other)
			: base(other) {
		}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Each call returns a new RangeJNIImpl around whatever Java object createRange returns.
		/// </summary>
		public org.w3c.dom.ranges.Range createRange() {
			org.w3c.dom.ranges.RangeJNIImpl rtrnVal;
			rtrnVal = new org.w3c.dom.ranges.RangeJNIImpl(createRange_mid0.CallObject(this, new object[0]));
			return rtrnVal;
		}
	}
}
