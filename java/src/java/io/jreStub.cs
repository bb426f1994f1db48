/*
 * Proxies over Java classes reached through JNI: each static constructor resolves a Java class by
 * its slash-separated name and caches constructor and method handles keyed by name and JNI type
 * descriptor. Each wrapper method forwards its arguments through the matching cached handle to the
 * Java object the proxy holds, and returns the primitive the descriptor declares. Constructors
 * either build a new Java object through a cached constructor handle or adopt an existing JObject.
 * Because the handles live in static readonly fields set by the static constructor, they are
 * resolved once, before any instance or static member of that type runs.
 */
using System;
using java.lang;
using Caffeine.Jni;

namespace java.io {
	public class LineNumberInputStream : FilterInputStream {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getLineNumber_mid0;
		private static readonly JMethod setLineNumber_mid1;
		private static readonly JMethod mark_mid2;
		private static readonly JMethod reset_mid3;
		private static readonly JMethod available_mid4;
		private static readonly JMethod read_mid5;
		private static readonly JMethod read_mid6;
		private static readonly JMethod skip_mid7;

		/// <summary>
		/// Descriptors follow JNI form, so "(Ljava/io/InputStream;)V" takes one InputStream and
		/// returns void, and the letter after the parenthesis picks the Call variant used below.
		/// </summary>
		static LineNumberInputStream() {
			clazz = JClass.ForName("java/io/LineNumberInputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
			getLineNumber_mid0 = clazz.GetMethod("getLineNumber", "()I");
			setLineNumber_mid1 = clazz.GetMethod("setLineNumber", "(I)V");
			mark_mid2 = clazz.GetMethod("mark", "(I)V");
			reset_mid3 = clazz.GetMethod("reset", "()V");
			available_mid4 = clazz.GetMethod("available", "()I");
			// The two read overloads share a name and differ only by descriptor: this one takes a
			// byte array and two ints, the next takes nothing; both return int.
			read_mid5 = clazz.GetMethod("read", "([BII)I");
			read_mid6 = clazz.GetMethod("read", "()I");
			// "(J)J" takes and returns a Java long, which is why skip uses CallLong.
			skip_mid7 = clazz.GetMethod("skip", "(J)J");
		}

		public LineNumberInputStream(InputStream arg0) :
			base(ctor0, arg0) {}

		/// <summary>
		/// Lets a subclass pass its own Java constructor handle and arguments up the chain instead
		/// of ctor0.
		/// </summary>
		protected LineNumberInputStream(JConstructor ctr, params object[] args) :
			base(ctr, args) {}

		/// <summary>
		/// Adopts an already existing Java object, so no Java constructor runs.
		/// </summary>
		public LineNumberInputStream(Caffeine.Jni.JObject other) :
			base(other) {}

		public static JClass JClass {
			get { return clazz; }
		}

		public virtual int getLineNumber() {
			var __ret = getLineNumber_mid0.CallInt(this);
			return __ret;
		}

		public virtual void  setLineNumber(int arg0) {
			setLineNumber_mid1.CallVoid(this, arg0);
		}

		public override void  mark(int arg0) {
			mark_mid2.CallVoid(this, arg0);
			return;
		}

		public override void  reset() {
			reset_mid3.CallVoid(this);
			return;
		}

		public override int available() {
			var __ret = available_mid4.CallInt(this);
			return __ret;
		}

		/// <summary>
		/// Per the InputStream contract, arg0 is the buffer, arg1 the start offset and arg2 the
		/// most bytes to read; the result is the count read or -1 at end of stream.
		/// </summary>
		public override int read(byte[] arg0, int arg1, int arg2) {
			var __ret = read_mid5.CallInt(this, arg0, arg1, arg2);
			return __ret;
		}

		public override int read() {
			var __ret = read_mid6.CallInt(this);
			return __ret;
		}

		public override long skip(long arg0) {
			var __ret = skip_mid7.CallLong(this, arg0);
			return __ret;
		}
	} /* class LineNumberInputStream */

	/// <summary>
	/// Resolves only the class handle, so no Java methods are reachable through this proxy.
	/// </summary>
	internal class ExpiringCache : java.lang.Object {
		private static readonly JClass clazz;

		static ExpiringCache() {
			clazz = JClass.ForName("java/io/ExpiringCache");
		}

		protected ExpiringCache(JConstructor ctr, params object[] args) :
			base(ctr, args) {}

		public ExpiringCache(Caffeine.Jni.JObject other) :
			base(other) {}

		public static JClass JClass {
			get { return clazz; }
		}
	} /* class ExpiringCache */
}

namespace org.xml.sax {
	public class SAXNotSupportedException : SAXException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;

		static SAXNotSupportedException() {
			clazz = JClass.ForName("org/xml/sax/SAXNotSupportedException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public SAXNotSupportedException() :
			base(ctor0) {}

		public SAXNotSupportedException(java.lang.String arg0) :
			base(ctor1, arg0) {}

		protected SAXNotSupportedException(JConstructor ctr, params object[] args) :
			base(ctr, args) {}

		public SAXNotSupportedException(Caffeine.Jni.JObject other) :
			base(other) {}

		public static JClass JClass {
			get { return clazz; }
		}
	} /* class SAXNotSupportedException */
}

namespace org.xml.sax.helpers {
	public sealed class XMLReaderFactory : java.lang.Object {
		private static readonly JClass clazz;
		private static readonly JMethod createXMLReader_mid0;
		private static readonly JMethod createXMLReader_mid1;

		static XMLReaderFactory() {
			clazz = JClass.ForName("org/xml/sax/helpers/XMLReaderFactory");
			// Static handles are invoked with a null target below, since no instance is involved.
			createXMLReader_mid0 = clazz.GetStaticMethod("createXMLReader", "()Lorg/xml/sax/XMLReader;");
			createXMLReader_mid1 = clazz.GetStaticMethod("createXMLReader", "(Ljava/lang/String;)Lorg/xml/sax/XMLReader;");
		}

		protected XMLReaderFactory(JConstructor ctr, params object[] args) :
			base(ctr, args) {}

		public XMLReaderFactory(Caffeine.Jni.JObject other) :
			base(other) {}

		public static JClass JClass {
			get { return clazz; }
		}

		public static XMLReader createXMLReader() {
			// The raw Java reference is wrapped in XMLReaderJNIImpl so callers receive the
			// XMLReader interface rather than a bare JObject.
			var __ret = new XMLReaderJNIImpl(createXMLReader_mid0.CallObject(null));
			return __ret;
		}

		public static XMLReader createXMLReader(java.lang.String arg0) {
			var __ret = new XMLReaderJNIImpl(createXMLReader_mid1.CallObject(null, arg0));
			return __ret;
		}
	} /* class XMLReaderFactory */

	internal class NewInstance : java.lang.Object {
		private static readonly JClass clazz;

		static NewInstance() {
			clazz = JClass.ForName("org/xml/sax/helpers/NewInstance");
		}

		protected NewInstance(JConstructor ctr, params object[] args) :
			base(ctr, args) {}

		public NewInstance(Caffeine.Jni.JObject other) :
			base(other) {}

		public static JClass JClass {
			get { return clazz; }
		}
	} /* class NewInstance */
}

namespace org.w3c.dom.traversal {
	/// <summary>
	/// The FILTER_ and SHOW_ values are assigned in C# in the static constructor, not read from the
	/// Java class.
	/// </summary>
	public sealed class NodeFilterJNIImpl : java.lang.Object, NodeFilter {
		private static readonly JClass clazz;
		public static readonly short FILTER_ACCEPT;
		public static readonly short FILTER_REJECT;
		public static readonly short FILTER_SKIP;
		public static readonly int SHOW_ALL;
		public static readonly int SHOW_ELEMENT;
		public static readonly int SHOW_ATTRIBUTE;
		public static readonly int SHOW_TEXT;
		public static readonly int SHOW_CDATA_SECTION;
		public static readonly int SHOW_ENTITY_REFERENCE;
		public static readonly int SHOW_ENTITY;
		public static readonly int SHOW_PROCESSING_INSTRUCTION;
		public static readonly int SHOW_COMMENT;
		public static readonly int SHOW_DOCUMENT;
		public static readonly int SHOW_DOCUMENT_TYPE;
		public static readonly int SHOW_DOCUMENT_FRAGMENT;
		public static readonly int SHOW_NOTATION;
		private static readonly JMethod acceptNode_mid0;

		static NodeFilterJNIImpl() {
			FILTER_ACCEPT = 1;
			FILTER_REJECT = 2;
			FILTER_SKIP = 3;
			// The unchecked cast is needed because 0xffffffff is a uint literal above
			// int.MaxValue; it becomes -1, every bit set, so it matches every SHOW_ flag.
			SHOW_ALL = unchecked((int)0xffffffff);
			// Each SHOW_ value is a single bit, so masks combine with OR; for example SHOW_ELEMENT
			// | SHOW_TEXT gives 0x5.
			SHOW_ELEMENT = 0x00000001;
			SHOW_ATTRIBUTE = 0x00000002;
			SHOW_TEXT = 0x00000004;
			SHOW_CDATA_SECTION = 0x00000008;
			SHOW_ENTITY_REFERENCE = 0x00000010;
			SHOW_ENTITY = 0x00000020;
			SHOW_PROCESSING_INSTRUCTION = 0x00000040;
			SHOW_COMMENT = 0x00000080;
			SHOW_DOCUMENT = 0x00000100;
			SHOW_DOCUMENT_TYPE = 0x00000200;
			SHOW_DOCUMENT_FRAGMENT = 0x00000400;
			SHOW_NOTATION = 0x00000800;
			// The handle is taken from the Java interface NodeFilter, so acceptNode dispatches to
			// whatever Java object this proxy wraps.
			clazz = JClass.ForName("org/w3c/dom/traversal/NodeFilter");
			acceptNode_mid0 = clazz.GetMethod("acceptNode", "(Lorg/w3c/dom/Node;)S");
		}

		public NodeFilterJNIImpl(Caffeine.Jni.JObject other) :
			base(other) {}

		public static JClass JClass {
			get { return clazz; }
		}

		public short acceptNode(org.w3c.dom.Node arg0) {
			// The "S" return descriptor means a Java short, read with CallShort; callers compare
			// it with the FILTER_ constants above.
			var __ret = acceptNode_mid0.CallShort(this, arg0);
			return __ret;
		}
	} /* class NodeFilterJNIImpl */
}
