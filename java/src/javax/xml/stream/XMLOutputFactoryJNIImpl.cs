/*
 * Wraps a Java XMLOutputFactory object reached through JNI so that C# code can call it as a
 * javax.xml.stream.XMLOutputFactory. The static constructor resolves the Java class and one method
 * handle per overload, once, before any member is used. Every override then follows the same path:
 * pick the cached handle, pack the arguments into an object array in descriptor order, invoke it
 * on this instance, and wrap any returned Java reference in a C# wrapper type. The only state is
 * those static handles plus the Java reference held by the base class.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.stream {
	public sealed class XMLOutputFactoryJNIImpl : javax.xml.stream.XMLOutputFactory {
		/// <summary>
		/// Each descriptor string is a JNI signature that must match the Java method's parameter
		/// and return types exactly. The createXMLEventWriter and createXMLStreamWriter overloads
		/// share a name and are told apart only by these strings. For example,
		/// "(Ljava/io/OutputStream;Ljava/lang/String;)" selects the overload taking a stream and
		/// then a string.
		/// </summary>
		static XMLOutputFactoryJNIImpl() {
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/XMLOutputFactory");
			setProperty_mid0 = clazz.GetMethod("setProperty", "(Ljava/lang/String;Ljava/lang/Object;)V");
			getProperty_mid1 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
			// The numeric suffixes only label the fields. They do not index into anything, so a
			// gap in the numbering has no effect.
			isPropertySupported_mid6 = clazz.GetMethod("isPropertySupported", "(Ljava/lang/String;)Z");
			createXMLEventWriter_mid7 = clazz.GetMethod("createXMLEventWriter", "(Ljava/io/OutputStream;Ljava/lang/String;)Ljavax/xml/stream/XMLEventWriter;");
			createXMLEventWriter_mid8 = clazz.GetMethod("createXMLEventWriter", "(Ljava/io/OutputStream;)Ljavax/xml/stream/XMLEventWriter;");
			createXMLEventWriter_mid9 = clazz.GetMethod("createXMLEventWriter", "(Ljavax/xml/transform/Result;)Ljavax/xml/stream/XMLEventWriter;");
			createXMLEventWriter_mid10 = clazz.GetMethod("createXMLEventWriter", "(Ljava/io/Writer;)Ljavax/xml/stream/XMLEventWriter;");
			createXMLStreamWriter_mid11 = clazz.GetMethod("createXMLStreamWriter", "(Ljava/io/Writer;)Ljavax/xml/stream/XMLStreamWriter;");
			createXMLStreamWriter_mid12 = clazz.GetMethod("createXMLStreamWriter", "(Ljavax/xml/transform/Result;)Ljavax/xml/stream/XMLStreamWriter;");
			createXMLStreamWriter_mid13 = clazz.GetMethod("createXMLStreamWriter", "(Ljava/io/OutputStream;)Ljavax/xml/stream/XMLStreamWriter;");
			createXMLStreamWriter_mid14 = clazz.GetMethod("createXMLStreamWriter", "(Ljava/io/OutputStream;Ljava/lang/String;)Ljavax/xml/stream/XMLStreamWriter;");
		}

		/// <summary>
		/// Wraps an existing Java reference rather than creating a new factory. This is the only
		/// constructor, so every instance stands for a Java object that was obtained elsewhere.
		/// </summary>
		public XMLOutputFactoryJNIImpl(Caffeine.Jni.JObject other) : base(other) {
		}

		/// <summary>
		/// The Java class handle is used here only to look up the method handles in the static
		/// constructor.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;

		private static readonly Caffeine.Jni.JMethod setProperty_mid0;
		/// <summary>
		/// Passes the name and then the value, matching the descriptor order. CallVoid is used
		/// because the Java method returns void.
		/// </summary>
		public override void setProperty(java.lang.String arg0, java.lang.Object arg1) {
			JMethod method = default(JMethod);
			method = setProperty_mid0;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0, arg1};
			method.CallVoid(target, args);
		}

		private static readonly Caffeine.Jni.JMethod getProperty_mid1;
		/// <summary>
		/// The returned reference is always wrapped as a plain java.lang.Object, whatever its Java
		/// runtime type. Callers who need a more specific type must convert the wrapper themselves.
		/// </summary>
		public override java.lang.Object getProperty(java.lang.String arg0) {
			JMethod method = default(JMethod);
			method = getProperty_mid1;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0};
			java.lang.Object result = default(java.lang.Object);
			result = new java.lang.Object(method.CallObject(target, args));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod isPropertySupported_mid6;
		/// <summary>
		/// CallBoolean matches the Z return type in the descriptor and yields a C# bool directly,
		/// with no wrapper.
		/// </summary>
		public override bool isPropertySupported(java.lang.String arg0) {
			JMethod method = default(JMethod);
			method = isPropertySupported_mid6;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0};
			bool result = default(bool);
			result = method.CallBoolean(target, args);
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createXMLEventWriter_mid7;
		/// <summary>
		/// The stream comes first and the string second, as in the descriptor resolved into
		/// createXMLEventWriter_mid7. Reordering the array would not match that signature.
		/// </summary>
		public override javax.xml.stream.XMLEventWriter createXMLEventWriter(java.io.OutputStream arg0, java.lang.String arg1) {
			JMethod method = default(JMethod);
			method = createXMLEventWriter_mid7;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0, arg1};
			XMLEventWriterJNIImpl result = default(XMLEventWriterJNIImpl);
			// The Java writer reference is wrapped in XMLEventWriterJNIImpl so it can be returned
			// as the abstract XMLEventWriter type.
			result = new XMLEventWriterJNIImpl(method.CallObject(target, args));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createXMLEventWriter_mid8;
		/// <summary>
		/// This single-argument overload uses the "(Ljava/io/OutputStream;)" handle and otherwise
		/// follows the same wrap-and-return path as the two-argument form.
		/// </summary>
		public override javax.xml.stream.XMLEventWriter createXMLEventWriter(java.io.OutputStream arg0) {
			JMethod method = default(JMethod);
			method = createXMLEventWriter_mid8;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0};
			XMLEventWriterJNIImpl result = default(XMLEventWriterJNIImpl);
			result = new XMLEventWriterJNIImpl(method.CallObject(target, args));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createXMLEventWriter_mid9;
		/// <summary>
		/// The Result overload differs from the stream overloads only in the handle chosen,
		/// createXMLEventWriter_mid9.
		/// </summary>
		public override javax.xml.stream.XMLEventWriter createXMLEventWriter(javax.xml.transform.Result arg0) {
			JMethod method = default(JMethod);
			method = createXMLEventWriter_mid9;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0};
			XMLEventWriterJNIImpl result = default(XMLEventWriterJNIImpl);
			result = new XMLEventWriterJNIImpl(method.CallObject(target, args));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createXMLEventWriter_mid10;
		/// <summary>
		/// The Writer overload is bound to createXMLEventWriter_mid10, whose descriptor takes
		/// java/io/Writer.
		/// </summary>
		public override javax.xml.stream.XMLEventWriter createXMLEventWriter(java.io.Writer arg0) {
			JMethod method = default(JMethod);
			method = createXMLEventWriter_mid10;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0};
			XMLEventWriterJNIImpl result = default(XMLEventWriterJNIImpl);
			result = new XMLEventWriterJNIImpl(method.CallObject(target, args));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createXMLStreamWriter_mid11;
		/// <summary>
		/// The stream-writer overloads mirror the event-writer ones, except that results are
		/// wrapped in XMLStreamWriterJNIImpl instead.
		/// </summary>
		public override javax.xml.stream.XMLStreamWriter createXMLStreamWriter(java.io.Writer arg0) {
			JMethod method = default(JMethod);
			method = createXMLStreamWriter_mid11;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0};
			XMLStreamWriterJNIImpl result = default(XMLStreamWriterJNIImpl);
			// Wrapping the returned reference lets the caller use it through the abstract
			// XMLStreamWriter type.
			result = new XMLStreamWriterJNIImpl(method.CallObject(target, args));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createXMLStreamWriter_mid12;
		/// <summary>
		/// Bound to the "(Ljavax/xml/transform/Result;)" descriptor held in
		/// createXMLStreamWriter_mid12.
		/// </summary>
		public override javax.xml.stream.XMLStreamWriter createXMLStreamWriter(javax.xml.transform.Result arg0) {
			JMethod method = default(JMethod);
			method = createXMLStreamWriter_mid12;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0};
			XMLStreamWriterJNIImpl result = default(XMLStreamWriterJNIImpl);
			result = new XMLStreamWriterJNIImpl(method.CallObject(target, args));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createXMLStreamWriter_mid13;
		/// <summary>
		/// Bound to the single OutputStream descriptor held in createXMLStreamWriter_mid13.
		/// </summary>
		public override javax.xml.stream.XMLStreamWriter createXMLStreamWriter(java.io.OutputStream arg0) {
			JMethod method = default(JMethod);
			method = createXMLStreamWriter_mid13;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0};
			XMLStreamWriterJNIImpl result = default(XMLStreamWriterJNIImpl);
			result = new XMLStreamWriterJNIImpl(method.CallObject(target, args));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createXMLStreamWriter_mid14;
		/// <summary>
		/// The stream comes first and the string second, matching the descriptor held in
		/// createXMLStreamWriter_mid14.
		/// </summary>
		public override javax.xml.stream.XMLStreamWriter createXMLStreamWriter(java.io.OutputStream arg0, java.lang.String arg1) {
			JMethod method = default(JMethod);
			method = createXMLStreamWriter_mid14;
			XMLOutputFactoryJNIImpl target = default(XMLOutputFactoryJNIImpl);
			target = this;
			System.Object[] args = default(System.Object[]);
			args = new object [] {arg0, arg1};
			XMLStreamWriterJNIImpl result = default(XMLStreamWriterJNIImpl);
			result = new XMLStreamWriterJNIImpl(method.CallObject(target, args));
			return result;
		}
	}

} // namespace javax.xml.stream
