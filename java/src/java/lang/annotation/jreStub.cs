#pragma warning disable 1591

namespace java.lang.annotation {
	
	// Generated from java/lang/annotation/Retention
	public sealed class RetentionJNIImpl : global::java.lang.Object, Retention, Annotation {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod value_mid0;
		private static readonly global::Caffeine.Jni.JMethod equals_mid1;
		private static readonly global::Caffeine.Jni.JMethod toString_mid2;
		private static readonly global::Caffeine.Jni.JMethod hashCode_mid3;
		private static readonly global::Caffeine.Jni.JMethod annotationType_mid4;
		
		static RetentionJNIImpl() {
			// Runs once per process, before first use of the type. It resolves the Java class and
			// every method ID up front, so each call below is a direct invoke with no lookup. If
			// any lookup throws here, the type initializer fails and every later use of this type
			// fails too.
			clazz = Caffeine.Jni.JClass.ForName ("java/lang/annotation/Retention");
			// Each descriptor is a JNI type signature and must match the Java declaration exactly,
			// including the return type after the parenthesis. For example,
			// "()Ljava/lang/annotation/RetentionPolicy;" means no arguments and an object return.
			value_mid0 = clazz.GetMethod (@"value", "()Ljava/lang/annotation/RetentionPolicy;");
			equals_mid1 = clazz.GetMethod (@"equals", "(Ljava/lang/Object;)Z");
			toString_mid2 = clazz.GetMethod (@"toString", "()Ljava/lang/String;");
			hashCode_mid3 = clazz.GetMethod (@"hashCode", "()I");
			annotationType_mid4 = clazz.GetMethod (@"annotationType", "()Ljava/lang/Class;");
		}
		
		/// <summary>
		/// Wraps a Java object reference that already exists, for example one returned from another
		/// call. No Java constructor runs. The reference is assumed to be a Retention instance, and
		/// nothing here checks that.
		/// </summary>
		public RetentionJNIImpl(global::Caffeine.Jni.JObject other) : base(other) {
		}
		
		/// <summary>
		/// Hides the base JClass so that code reading RetentionJNIImpl.JClass gets the Retention
		/// class rather than the base one.
		/// </summary>
		public static new Caffeine.Jni.JClass JClass => clazz;
		public new RetentionPolicy value()
		{
			// Every call builds a new managed wrapper around the returned reference, so two calls
			// give two distinct C# objects for the same Java value.
			var __ret = new RetentionPolicy(value_mid0.CallObject (this));
			return __ret;
		}
		///<summary>
		///<para>Compares the specified object to this <code>Annotation</code> for equality. Returns true if and only if: </para>
		///<para>- The specified annotation has the same type as this one. </para><para>- All members of this annotation are "equal to" the corresponding member of the specified annotation. (Note that this terminology is intentionally different from that used for the <code>equals</code> method; see below for the meaning of "equal to"). </para>
		///</summary>
		///<returns>
		///<para>true if the specified object is an annotation that is implementation-independently equivalent to this one </para>
		///</returns>
		public new bool equals(Object arg0)
		{
			// The result comes from Java equals, so equality follows Java annotation rules, not C#
			// reference or Equals semantics.
			return equals_mid1.CallBoolean (this, arg0);
		}
		///<summary>
		///<para>Returns a string representation of this annotation. The details of the representation are implementation-dependent. </para>
		///</summary>
		///<returns>
		///<para>a string representation of this annotation </para>
		///</returns>
		public new String toString()
		{
			// The Java string is wrapped as java.lang.String, not turned into a System.String.
			var __ret = new String(toString_mid2.CallObject (this));
			return __ret;
		}
		///<summary>
		///<para>Returns the hash code of this annotation, as defined below: </para>
		///<para>The hash code of an annotation is the sum of the hash codes of its members (including those with default values), as defined below: The hash code of an annotation member is (127 times the hash code of the member-name as computed by String.hashCode()) XOR the hash code of the member-value, as defined below: The hash code of a member-value depends on its type: </para>
		///<para>- The hash code of a primitive value <code><i>v</i></code> is equal to <code><i>WrapperType</i>.valueOf(<i>v</i>).hashCode()</code>, where <code><i>WrapperType</i></code> is the wrapper type corresponding to the primitive type of <code><i>v</i></code> (java.lang.Byte, java.lang.Character, java.lang.Double, java.lang.Float, java.lang.Integer, java.lang.Long, java.lang.Short, or java.lang.Boolean). </para><para>- The hash code of a string, enum, class, or annotation member-value <code><i>v</i></code> is computed as by calling <code><i>v</i>.hashCode()</code>. (In the case of annotation member values, this is a recursive definition.) </para><para> - The hash code of an array member-value is computed by calling the appropriate overloading of java.util.Arrays.hashCode(<i>e</i>) on the value. (There is one overloading for each primitive type, and one for object reference types.) </para>
		///</summary>
		///<returns>
		///<para>the hash code of this annotation </para>
		///</returns>
		public new int hashCode()
		{
			// The value is the Java hash code, which is unrelated to the managed GetHashCode of
			// this wrapper.
			return hashCode_mid3.CallInt (this);
		}
		///<summary>
		///<para>Returns the annotation type of this annotation.</para>
		///</summary>
		///<returns>
		///<para>the annotation type of this annotation </para>
		///</returns>
		public new Class annotationType()
		{
			// Returns the Java Class object for the annotation type, wrapped, not a System.Type.
			var __ret = new Class(annotationType_mid4.CallObject (this));
			return __ret;
		}
	}
	
	// Generated from java/lang/annotation/IncompleteAnnotationException
	public class IncompleteAnnotationException : global::java.lang.RuntimeException {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod annotationType_mid0;
		private static readonly global::Caffeine.Jni.JMethod elementName_mid1;
		
		static IncompleteAnnotationException() {
			// Caches the exception class and its constructor and accessors once for all instances.
			clazz = Caffeine.Jni.JClass.ForName ("java/lang/annotation/IncompleteAnnotationException");
			// This is the only Java constructor bound here; it takes the annotation type and the
			// element name, in that order.
			ctor0 = clazz.GetConstructor ("(Ljava/lang/Class;Ljava/lang/String;)V");
			annotationType_mid0 = clazz.GetMethod (@"annotationType", "()Ljava/lang/Class;");
			elementName_mid1 = clazz.GetMethod (@"elementName", "()Ljava/lang/String;");
		}
		
		/// <summary>
		/// Creates a new Java exception object through the cached constructor. Argument order must
		/// match the descriptor: the Class first, then the String.
		/// </summary>
		public IncompleteAnnotationException(Class arg0, String arg1) : base (ctor0, arg0, arg1) {
		}
		
		/// <summary>
		/// Lets subclasses pass their own resolved Java constructor and arguments up the chain
		/// instead of this class's one.
		/// </summary>
		protected IncompleteAnnotationException(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}
		
		/// <summary>
		/// Wraps a Java exception reference that already exists without constructing a new one.
		/// </summary>
		public IncompleteAnnotationException(global::Caffeine.Jni.JObject other) : base(other) {
		}
		
		public static new Caffeine.Jni.JClass JClass => clazz;
		/// <summary>
		/// Virtual so that a subclass wrapper can override it. The call still dispatches on the
		/// Java side through the cached method ID.
		/// </summary>
		public virtual Class annotationType()
		{
			var __ret = new Class(annotationType_mid0.CallObject (this));
			return __ret;
		}
		public virtual String elementName()
		{
			var __ret = new String(elementName_mid1.CallObject (this));
			return __ret;
		}
	}
}
namespace java.io {
	
	// Generated from java/io/PushbackInputStream
	public class PushbackInputStream : global::java.io.FilterInputStream {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;
		private static readonly global::Caffeine.Jni.JMethod unread_mid0;
		private static readonly global::Caffeine.Jni.JMethod unread_mid1;
		private static readonly global::Caffeine.Jni.JMethod unread_mid2;
		private static readonly global::Caffeine.Jni.JMethod close_mid3;
		private static readonly global::Caffeine.Jni.JMethod mark_mid4;
		private static readonly global::Caffeine.Jni.JMethod reset_mid5;
		private static readonly global::Caffeine.Jni.JMethod available_mid6;
		private static readonly global::Caffeine.Jni.JMethod read_mid7;
		private static readonly global::Caffeine.Jni.JMethod read_mid8;
		private static readonly global::Caffeine.Jni.JMethod skip_mid9;
		private static readonly global::Caffeine.Jni.JMethod markSupported_mid10;
		
		static PushbackInputStream() {
			// Method IDs that share a name are told apart only by their descriptors, so each
			// unread and read overload gets its own field.
			clazz = Caffeine.Jni.JClass.ForName ("java/io/PushbackInputStream");
			// The one-argument constructor leaves the pushback buffer size to the Java default.
			// The two-argument form sets it explicitly.
			ctor0 = clazz.GetConstructor ("(Ljava/io/InputStream;)V");
			ctor1 = clazz.GetConstructor ("(Ljava/io/InputStream;I)V");
			// "([B)V" pushes back a whole byte array.
			unread_mid0 = clazz.GetMethod (@"unread", "([B)V");
			// "(I)V" pushes back a single byte passed as an int.
			unread_mid1 = clazz.GetMethod (@"unread", "(I)V");
			// "([BII)V" pushes back a slice: the array, then the offset, then the length.
			unread_mid2 = clazz.GetMethod (@"unread", "([BII)V");
			close_mid3 = clazz.GetMethod (@"close", "()V");
			mark_mid4 = clazz.GetMethod (@"mark", "(I)V");
			reset_mid5 = clazz.GetMethod (@"reset", "()V");
			available_mid6 = clazz.GetMethod (@"available", "()I");
			read_mid7 = clazz.GetMethod (@"read", "()I");
			read_mid8 = clazz.GetMethod (@"read", "([BII)I");
			// "J" is the JNI code for long, so the skip count and its result are both 64-bit.
			skip_mid9 = clazz.GetMethod (@"skip", "(J)J");
			markSupported_mid10 = clazz.GetMethod (@"markSupported", "()Z");
		}
		
		/// <summary>
		/// Starts a new Java PushbackInputStream over the given stream, using the cached
		/// constructor that takes one argument.
		/// </summary>
		public PushbackInputStream(global::java.io.InputStream arg0) : base (ctor0, arg0) {
		}
		
		/// <summary>
		/// The second argument is the pushback buffer size in bytes, handed to Java without any
		/// check here.
		/// </summary>
		public PushbackInputStream(global::java.io.InputStream arg0, int arg1) : base (ctor1, arg0, arg1) {
		}
		
		protected PushbackInputStream(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}
		
		public PushbackInputStream(global::Caffeine.Jni.JObject other) : base(other) {
		}
		
		public static new Caffeine.Jni.JClass JClass => clazz;
		///<java-name>
		///unread
		///</java-name>
		public virtual void unread(byte[] arg0)
		{
			// The whole array is passed to Java. How many bytes fit is limited by the buffer size
			// given at construction.
			unread_mid0.CallVoid (this, arg0);
		}
		///<java-name>
		///unread
		///</java-name>
		public virtual void unread(int arg0)
		{
			// Only the value passed is pushed back. The next read returns it first.
			unread_mid1.CallVoid (this, arg0);
		}
		///<java-name>
		///unread
		///</java-name>
		public virtual void unread(byte[] arg0, int arg1, int arg2)
		{
			// Arguments keep Java order: buffer, then start offset, then count. For example, (buf,
			// 2, 3) pushes back buf[2] through buf[4].
			unread_mid2.CallVoid (this, arg0, arg1, arg2);
		}
		///<summary>
		///<para>Closes this input stream and releases any system resources associated with the stream. The <code>close</code> method of <code>PushbackInputStream</code> calls the <code>close</code> method of its underlying input stream. </para>
		///</summary>
		///<java-name>
		///close
		///</java-name>
		public override void close()
		{
			// Closing this stream also closes the underlying stream it was built on.
			close_mid3.CallVoid (this);
		}
		///<java-name>
		///mark
		///</java-name>
		public override void mark(int arg0)
		{
			// Delegated to Java even though markSupported reports false for this class. Callers
			// should check markSupported before relying on mark or reset.
			mark_mid4.CallVoid (this, arg0);
		}
		///<java-name>
		///reset
		///</java-name>
		public override void reset()
		{
			reset_mid5.CallVoid (this);
		}
		///<summary>
		///<para>Returns the number of bytes that can be read from this input stream without blocking. </para>
		///</summary>
		///<returns>
		///<para>the number of bytes that can be read from the input stream without blocking. The <code>available</code> method of <code>PushbackInputStream</code> adds the number of bytes in the pushback buffer to the number of bytes available from the underlying input stream and returns the total. </para>
		///</returns>
		///<java-name>
		///available
		///</java-name>
		public override int available()
		{
			// The count includes bytes still in the pushback buffer as well as bytes from the
			// underlying stream.
			return available_mid6.CallInt (this);
		}
		///<summary>
		///<para>Reads the next byte of data from this input stream. The value byte is returned as an <code>int</code> in the range <code>0</code> to <code>255</code>. If no byte is available because the end of the stream has been reached, the value <code>-1</code> is returned. This method will block until input data is available, the end of the stream is detected, or an exception is thrown. </para>
		///</summary>
		///<returns>
		///<para>the next byte of data, or <code>-1</code> if the end of the stream is reached. </para>
		///</returns>
		///<java-name>
		///read
		///</java-name>
		public override int read()
		{
			// Returns 0 to 255 for a byte and -1 at end of stream, so the result must be checked
			// before it is cast to byte.
			return read_mid7.CallInt (this);
		}
		///<java-name>
		///read
		///</java-name>
		public override int read(byte[] arg0, int arg1, int arg2)
		{
			// Fills arg0 starting at offset arg1 with up to arg2 bytes. The return value is the
			// number of bytes actually read, or -1 at end of stream.
			return read_mid8.CallInt (this, arg0, arg1, arg2);
		}
		///<summary>
		///<para>Skips <code>n</code> bytes of input from this input stream. Fewer bytes might be skipped if the end of the input stream is reached. </para>
		///</summary>
		///<returns>
		///<para>the actual number of bytes skipped. </para>
		///</returns>
		///<since>
		///1.2
		///</since>
		///<java-name>
		///skip
		///</java-name>
		public override long skip(long arg0)
		{
			// May skip fewer bytes than asked for, so the return value must be used rather than
			// arg0.
			return skip_mid9.CallLong (this, arg0);
		}
		///<summary>
		///<para>Tests if this input stream supports the <code>mark</code> and <code>reset</code> methods, which it does not.</para>
		///</summary>
		///<returns>
		///<para><code>false</code>, since this class does not support the <code>mark</code> and <code>reset</code> methods. </para>
		///</returns>
		///<java-name>
		///markSupported
		///</java-name>
		public override bool markSupported()
		{
			// Asked of Java on every call, not cached on the managed side.
			return markSupported_mid10.CallBoolean (this);
		}
	}
	
	// Generated from java/io/NotActiveException
	public class NotActiveException : global::java.io.ObjectStreamException {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;
		
		static NotActiveException() {
			// Only the class and two constructors are bound, because this exception adds no
			// methods of its own.
			clazz = Caffeine.Jni.JClass.ForName ("java/io/NotActiveException");
			// Takes a detail message.
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			// Takes no arguments and leaves the detail message null.
			ctor1 = clazz.GetConstructor ("()V");
		}
		
		public NotActiveException(java.lang.String arg0) : base (ctor0, arg0) {
		}
		
		///<summary>
		///<para>Constructs a <code>NotActiveException</code> with <code>null</code> as its error detail message.</para>
		///</summary>
		public NotActiveException() : base (ctor1) {
		}
		
		/// <summary>
		/// For subclasses that supply their own Java constructor.
		/// </summary>
		protected NotActiveException(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}
		
		/// <summary>
		/// Wraps an existing Java exception reference.
		/// </summary>
		public NotActiveException(global::Caffeine.Jni.JObject other) : base(other) {
		}
		
		public static new Caffeine.Jni.JClass JClass => clazz;
	}
}
namespace org.xml.sax.helpers {
	
	// Generated from org/xml/sax/helpers/ParserAdapter
	public class ParserAdapter : global::java.lang.Object, XMLReader, DocumentHandler {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;
		private static readonly global::Caffeine.Jni.JMethod setProperty_mid0;
		private static readonly global::Caffeine.Jni.JMethod getProperty_mid1;
		private static readonly global::Caffeine.Jni.JMethod parse_mid2;
		private static readonly global::Caffeine.Jni.JMethod parse_mid3;
		private static readonly global::Caffeine.Jni.JMethod getContentHandler_mid4;
		private static readonly global::Caffeine.Jni.JMethod setContentHandler_mid5;
		private static readonly global::Caffeine.Jni.JMethod getDTDHandler_mid6;
		private static readonly global::Caffeine.Jni.JMethod getEntityResolver_mid7;
		private static readonly global::Caffeine.Jni.JMethod getErrorHandler_mid8;
		private static readonly global::Caffeine.Jni.JMethod setDTDHandler_mid9;
		private static readonly global::Caffeine.Jni.JMethod setEntityResolver_mid10;
		private static readonly global::Caffeine.Jni.JMethod setErrorHandler_mid11;
		private static readonly global::Caffeine.Jni.JMethod setFeature_mid12;
		private static readonly global::Caffeine.Jni.JMethod endElement_mid13;
		private static readonly global::Caffeine.Jni.JMethod startElement_mid14;
		private static readonly global::Caffeine.Jni.JMethod characters_mid15;
		private static readonly global::Caffeine.Jni.JMethod startDocument_mid16;
		private static readonly global::Caffeine.Jni.JMethod endDocument_mid17;
		private static readonly global::Caffeine.Jni.JMethod ignorableWhitespace_mid18;
		private static readonly global::Caffeine.Jni.JMethod processingInstruction_mid19;
		private static readonly global::Caffeine.Jni.JMethod setDocumentLocator_mid20;
		private static readonly global::Caffeine.Jni.JMethod getFeature_mid21;
		
		static ParserAdapter() {
			// Binds both constructors and all 22 methods once. The same class serves as the newer
			// XMLReader and as the older DocumentHandler.
			clazz = Caffeine.Jni.JClass.ForName ("org/xml/sax/helpers/ParserAdapter");
			ctor0 = clazz.GetConstructor ("()V");
			// Lets the caller supply the SAX1 parser to embed. The constructor with no arguments
			// locates one through the "org.xml.sax.parser" property instead.
			ctor1 = clazz.GetConstructor ("(Lorg/xml/sax/Parser;)V");
			setProperty_mid0 = clazz.GetMethod (@"setProperty", "(Ljava/lang/String;Ljava/lang/Object;)V");
			getProperty_mid1 = clazz.GetMethod (@"getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
			// There are two parse overloads: one takes a system ID string and the other takes an
			// InputSource. They are told apart by descriptor.
			parse_mid2 = clazz.GetMethod (@"parse", "(Ljava/lang/String;)V");
			parse_mid3 = clazz.GetMethod (@"parse", "(Lorg/xml/sax/InputSource;)V");
			getContentHandler_mid4 = clazz.GetMethod (@"getContentHandler", "()Lorg/xml/sax/ContentHandler;");
			setContentHandler_mid5 = clazz.GetMethod (@"setContentHandler", "(Lorg/xml/sax/ContentHandler;)V");
			getDTDHandler_mid6 = clazz.GetMethod (@"getDTDHandler", "()Lorg/xml/sax/DTDHandler;");
			getEntityResolver_mid7 = clazz.GetMethod (@"getEntityResolver", "()Lorg/xml/sax/EntityResolver;");
			getErrorHandler_mid8 = clazz.GetMethod (@"getErrorHandler", "()Lorg/xml/sax/ErrorHandler;");
			setDTDHandler_mid9 = clazz.GetMethod (@"setDTDHandler", "(Lorg/xml/sax/DTDHandler;)V");
			setEntityResolver_mid10 = clazz.GetMethod (@"setEntityResolver", "(Lorg/xml/sax/EntityResolver;)V");
			setErrorHandler_mid11 = clazz.GetMethod (@"setErrorHandler", "(Lorg/xml/sax/ErrorHandler;)V");
			// "Z" is the JNI code for boolean. The C# bool is passed across as a Java boolean.
			setFeature_mid12 = clazz.GetMethod (@"setFeature", "(Ljava/lang/String;Z)V");
			endElement_mid13 = clazz.GetMethod (@"endElement", "(Ljava/lang/String;)V");
			// This overload takes a SAX1 AttributeList, not a SAX2 Attributes, which is why it is
			// bound by its own descriptor.
			startElement_mid14 = clazz.GetMethod (@"startElement", "(Ljava/lang/String;Lorg/xml/sax/AttributeList;)V");
			// "([CII)V" means a char array, a start offset and a length.
			characters_mid15 = clazz.GetMethod (@"characters", "([CII)V");
			startDocument_mid16 = clazz.GetMethod (@"startDocument", "()V");
			endDocument_mid17 = clazz.GetMethod (@"endDocument", "()V");
			ignorableWhitespace_mid18 = clazz.GetMethod (@"ignorableWhitespace", "([CII)V");
			processingInstruction_mid19 = clazz.GetMethod (@"processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
			setDocumentLocator_mid20 = clazz.GetMethod (@"setDocumentLocator", "(Lorg/xml/sax/Locator;)V");
			getFeature_mid21 = clazz.GetMethod (@"getFeature", "(Ljava/lang/String;)Z");
		}
		
		///<summary>
		///<para>Construct a new parser adapter.</para><para>Use the "org.xml.sax.parser" property to locate the embedded SAX1 driver.</para>
		///</summary>
		public ParserAdapter() : base (ctor0) {
		}
		
		///<summary>
		///<para>Construct a new parser adapter.</para><para>Explicitly specify the embedded SAX1 driver.</para>
		///</summary>
		public ParserAdapter(global::org.xml.sax.Parser arg0) : base (ctor1, arg0) {
		}
		
		/// <summary>
		/// For subclasses that supply their own Java constructor and arguments.
		/// </summary>
		protected ParserAdapter(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}
		
		/// <summary>
		/// Wraps an existing Java ParserAdapter reference without constructing a new one.
		/// </summary>
		public ParserAdapter(global::Caffeine.Jni.JObject other) : base(other) {
		}
		
		/// <summary>
		/// Hides the base JClass so that ParserAdapter.JClass returns this class.
		/// </summary>
		public static new Caffeine.Jni.JClass JClass => clazz;
		///<summary>
		///<para>Implement XMLReader.setProperty, but throw an exception. </para>
		///</summary>
		///<java-name>
		///setProperty
		///</java-name>
		public virtual void setProperty(java.lang.String arg0, java.lang.Object arg1)
		{
			// Per the Java summary this throws, so any Java exception comes out of this call.
			setProperty_mid0.CallVoid (this, arg0, arg1);
		}
		///<summary>
		///<para>Implement XMLReader.getProperty by throwing an exception. </para>
		///</summary>
		///<java-name>
		///getProperty
		///</java-name>
		public virtual java.lang.Object getProperty(java.lang.String arg0)
		{
			// The returned reference is always wrapped in a new java.lang.Object, whatever its
			// actual Java type.
			var __ret = new java.lang.Object(getProperty_mid1.CallObject (this, arg0));
			return __ret;
		}
		///<summary>
		///<para>Parse an XML document, using the SAX1 HandlerBase class for handlers.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>IOException</typename></para> <para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///parse
		///</java-name>
		public virtual void parse(java.lang.String arg0)
		{
			parse_mid2.CallVoid (this, arg0);
		}
		///<summary>
		///<para>Parse an XML document, use the SAX1 HandlerBase class for handlers.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para> <para><code><name></name></code> <typename>IOException</typename></para>
		///</throws>
		///<java-name>
		///parse
		///</java-name>
		public virtual void parse(InputSource arg0)
		{
			parse_mid3.CallVoid (this, arg0);
		}
		///<summary>
		///<para>Return the current content handler.</para>
		///</summary>
		///<returns>
		///<para>The current content handler.</para>
		///</returns>
		///<java-name>
		///getContentHandler
		///</java-name>
		public virtual ContentHandler getContentHandler()
		{
			// Always returns a new ContentHandlerJNIImpl around whatever reference Java returns.
			var __ret = new ContentHandlerJNIImpl(getContentHandler_mid4.CallObject (this));
			return __ret;
		}
		///<summary>
		///<para>Set the content handler.</para>
		///</summary>
		///<java-name>
		///setContentHandler
		///</java-name>
		public virtual void setContentHandler(ContentHandler arg0)
		{
			// The handler passed in is the one that receives the adapted events produced during
			// parse.
			setContentHandler_mid5.CallVoid (this, arg0);
		}
		///<summary>
		///<para>Return the current DTD handler.</para>
		///</summary>
		///<returns>
		///<para>The current DTD handler, or null if none</para>
		///</returns>
		///<java-name>
		///getDTDHandler
		///</java-name>
		public virtual DTDHandler getDTDHandler()
		{
			// The result is wrapped in a new DTDHandlerJNIImpl on every call.
			var __ret = new DTDHandlerJNIImpl(getDTDHandler_mid6.CallObject (this));
			return __ret;
		}
		///<summary>
		///<para>Return the current entity resolver.</para>
		///</summary>
		///<returns>
		///<para>The current entity resolver, or null if none set.</para>
		///</returns>
		///<java-name>
		///getEntityResolver
		///</java-name>
		public virtual EntityResolver getEntityResolver()
		{
			// The result is wrapped in a new EntityResolverJNIImpl on every call.
			var __ret = new EntityResolverJNIImpl(getEntityResolver_mid7.CallObject (this));
			return __ret;
		}
		///<summary>
		///<para>Return the current error handler.</para>
		///</summary>
		///<returns>
		///<para>The current error handler, or null if none has been set.</para>
		///</returns>
		///<java-name>
		///getErrorHandler
		///</java-name>
		public virtual ErrorHandler getErrorHandler()
		{
			// The result is wrapped in a new ErrorHandlerJNIImpl on every call.
			var __ret = new ErrorHandlerJNIImpl(getErrorHandler_mid8.CallObject (this));
			return __ret;
		}
		///<summary>
		///<para>Set the DTD handler.</para>
		///</summary>
		///<java-name>
		///setDTDHandler
		///</java-name>
		public virtual void setDTDHandler(DTDHandler arg0)
		{
			setDTDHandler_mid9.CallVoid (this, arg0);
		}
		///<summary>
		///<para>Set the entity resolver.</para>
		///</summary>
		///<java-name>
		///setEntityResolver
		///</java-name>
		public virtual void setEntityResolver(EntityResolver arg0)
		{
			setEntityResolver_mid10.CallVoid (this, arg0);
		}
		///<summary>
		///<para>Set the error handler.</para>
		///</summary>
		///<java-name>
		///setErrorHandler
		///</java-name>
		public virtual void setErrorHandler(ErrorHandler arg0)
		{
			setErrorHandler_mid11.CallVoid (this, arg0);
		}
		///<summary>
		///<para>Implement XMLReader.setFeature, but only check for namespaces. </para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXNotRecognizedException</typename></para> <para><code><name></name></code> <typename>SAXNotSupportedException</typename></para>
		///</throws>
		///<java-name>
		///setFeature
		///</java-name>
		public virtual void setFeature(java.lang.String arg0, bool arg1)
		{
			// Per the Java summary, only the namespace features are checked. Other names raise SAX
			// exceptions through this call.
			setFeature_mid12.CallVoid (this, arg0, arg1);
		}
		///<summary>
		///<para>Adapter implementation method; do not call. Adapt a SAX1 end element event.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///endElement
		///</java-name>
		public virtual void endElement(java.lang.String arg0)
		{
			// This and the following event methods exist so the embedded SAX1 parser can call back
			// into the adapter. Calling them directly injects events into the stream.
			endElement_mid13.CallVoid (this, arg0);
		}
		///<summary>
		///<para>Adapter implementation method; do not call.Adapt a SAX1 start element event.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///startElement
		///</java-name>
		public virtual void startElement(java.lang.String arg0, AttributeList arg1)
		{
			// Attributes arrive in SAX1 form and are adapted before they reach the content
			// handler.
			startElement_mid14.CallVoid (this, arg0, arg1);
		}
		///<summary>
		///<para>Adapter implementation method; do not call. Adapt a SAX1 characters event.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///characters
		///</java-name>
		public virtual void characters(char[] arg0, int arg1, int arg2)
		{
			// Only the chars from arg1 up to arg1 + arg2 are meaningful. For example, (buf, 4, 2)
			// covers buf[4] and buf[5].
			characters_mid15.CallVoid (this, arg0, arg1, arg2);
		}
		///<summary>
		///<para>Adapter implementation method; do not call.Adapt a SAX1 document start event.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///startDocument
		///</java-name>
		public virtual void startDocument()
		{
			startDocument_mid16.CallVoid (this);
		}
		///<summary>
		///<para>Adapter implementation method; do not call. Adapt a SAX1 document end event.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///endDocument
		///</java-name>
		public virtual void endDocument()
		{
			endDocument_mid17.CallVoid (this);
		}
		///<summary>
		///<para>Adapter implementation method; do not call. Adapt a SAX1 ignorable whitespace event.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///ignorableWhitespace
		///</java-name>
		public virtual void ignorableWhitespace(char[] arg0, int arg1, int arg2)
		{
			// Uses the same array, offset and length layout as characters.
			ignorableWhitespace_mid18.CallVoid (this, arg0, arg1, arg2);
		}
		///<summary>
		///<para>Adapter implementation method; do not call. Adapt a SAX1 processing instruction event.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///processingInstruction
		///</java-name>
		public virtual void processingInstruction(java.lang.String arg0, java.lang.String arg1)
		{
			processingInstruction_mid19.CallVoid (this, arg0, arg1);
		}
		///<summary>
		///<para>Adapter implementation method; do not call. Adapt a SAX1 locator event.</para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXException</typename></para>
		///</throws>
		///<java-name>
		///setDocumentLocator
		///</java-name>
		public virtual void setDocumentLocator(Locator arg0)
		{
			setDocumentLocator_mid20.CallVoid (this, arg0);
		}
		///<summary>
		///<para>Implement XMLReader.getFeature, but only check for namespaces. </para>
		///</summary>
		///<throws>
		///<para><code><name></name></code> <typename>SAXNotRecognizedException</typename></para> <para><code><name></name></code> <typename>SAXNotSupportedException</typename></para>
		///</throws>
		///<java-name>
		///getFeature
		///</java-name>
		public virtual bool getFeature(java.lang.String arg0)
		{
			// Like setFeature, this checks only the namespace features.
			return getFeature_mid21.CallBoolean (this, arg0);
		}
	}
}
#pragma warning restore 1591
