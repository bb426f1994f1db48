namespace javax.xml.stream {

	/// <summary>
	/// Defines an interface for parsing Xml documents. Seven different
	/// interfaces can be used to parse Xml documents:
	/// 
	/// <ol>
	///   <li>Using the cursor based API
	///     <p>This is the minimal memory cursor based API
	///       <ul>
	///         <li><seealso cref="javax.xml.stream.XMLStreamReader"/></li>
	///       </ul>
	///     </p>
	///     <p>Each call to XMLStreamReader.next() delivers the next
	///     event or throws a NoSuchElementException if no event is available.
	///     </p>
	///   </li>
	///   <li>Using an iterator based API
	///     <p>This API offers one primary interface for iterator based parsing
	///       <ul>
	///         <li><seealso cref="javax.xml.stream.XMLEventReader"/></li>
	///       </ul>
	///     </p>
	///     <p>Each call to XMLEventReader.nextEvent() delivers the next
	///     XML event or throws a NoSuchElementException if no event
	///     is available.
	///     </p>
	///     <p>XMLEventReader also has a convenience method XMLEventReader.next()
	///     that returns java.lang.Object to allow for simpler integration
	///     into the java Iterator based APIs.
	///     </p>
	///     </li>
	///   <li> Using a filtered iterator based API
	///   <p>This API offers one primary interface for filtered iterator based parsing
	///     <ul>
	///       <li><seealso cref="javax.xml.stream.XMLEventReader"/></li>
	///     </ul>
	///   </p>
	///     The use of an XMLEventReader with a predicate implementation (the EventFilter)
	///     allows for parsing and checking a document in one pass.  Callers simply
	///     call nextEvent() and discard the unwanted events.
	///   </li>
	///   <li>Filtered Cursor based API
	///   <p>This API allows the user to set up arbitrary filters to skip over
	///     events which are not required.  Conceptually, the subset of the document
	///     which is of interest is defined by the filter.
	///     <ul>
	///       <li> <seealso cref="javax.xml.stream.XMLStreamReader"/></li>
	///     </ul>
	///   </p>
	///   </li>
	///   <li>Using the XMLReporter interface
	///   <p>Both cursor-based and iterator-based API can use the
	///   XMLReporter interface.
	///   Errors are reported to the XMLReporter by the underlying implementation
	///   as they are encountered. This is a faster way to handle errors, but does
	///   not allow for fine control of exceptions.
	///     <ul>
	///       <li><seealso cref="javax.xml.stream.XMLReporter"/></li>
	///     </ul>
	///   </p>
	///   </li>
	///   <li>Using SAX
	///   <p>A StAX parser may also be used as a SAX2 parser and delegate events to a ContentHandler,
	///   providing the parser namespace support is enabled.</p>
	///   </li>
	///   <li>Using DOM
	///   <see cref="javax.xml.stream.util.XMLEventAllocator"/> provides the ability to use DOM as well
	///   as StAX.
	///     <ul>
	///       <li><seealso cref="javax.xml.stream.util.XMLEventAllocator"/></li>
	///     </ul>
	///   </li>
	/// </ol>
	/// </summary>
	public abstract class XMLInputFactory : java.lang.Object {
		/// <summary>
		/// Every Java class and method handle is resolved once, when the type is first touched. A
		/// missing class or a mistyped signature therefore fails here, before any instance exists,
		/// and not at the first call.
		/// </summary>
		static XMLInputFactory() {
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/XMLInputFactory");
			// Each signature string must match the Java descriptor exactly. Overloads such as
			// createXMLEventReader differ only in descriptor, so a wrong descriptor binds the
			// wrong overload or fails to resolve.
			setProperty_mid0 = clazz.GetMethod("setProperty", "(Ljava/lang/String;Ljava/lang/Object;)V");
			getProperty_mid1 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
			newInstance_mid2 = clazz.GetStaticMethod("newInstance", "()Ljavax/xml/stream/XMLInputFactory;");
			// This overload and newFactory_mid5 share the descriptor (String, ClassLoader). Only
			// the method name tells them apart.
			newInstance_mid3 = clazz.GetStaticMethod("newInstance", "(Ljava/lang/String;Ljava/lang/ClassLoader;)Ljavax/xml/stream/XMLInputFactory;");
			setXMLReporter_mid4 = clazz.GetMethod("setXMLReporter", "(Ljavax/xml/stream/XMLReporter;)V");
			newFactory_mid5 = clazz.GetStaticMethod("newFactory", "(Ljava/lang/String;Ljava/lang/ClassLoader;)Ljavax/xml/stream/XMLInputFactory;");
			newFactory_mid6 = clazz.GetStaticMethod("newFactory", "()Ljavax/xml/stream/XMLInputFactory;");
			createFilteredReader_mid7 = clazz.GetMethod("createFilteredReader", "(Ljavax/xml/stream/XMLStreamReader;Ljavax/xml/stream/StreamFilter;)Ljavax/xml/stream/XMLStreamReader;");
			createFilteredReader_mid8 = clazz.GetMethod("createFilteredReader", "(Ljavax/xml/stream/XMLEventReader;Ljavax/xml/stream/EventFilter;)Ljavax/xml/stream/XMLEventReader;");
			createXMLEventReader_mid9 = clazz.GetMethod("createXMLEventReader", "(Ljavax/xml/transform/Source;)Ljavax/xml/stream/XMLEventReader;");
			createXMLEventReader_mid10 = clazz.GetMethod("createXMLEventReader", "(Ljava/io/InputStream;)Ljavax/xml/stream/XMLEventReader;");
			createXMLEventReader_mid11 = clazz.GetMethod("createXMLEventReader", "(Ljava/io/InputStream;Ljava/lang/String;)Ljavax/xml/stream/XMLEventReader;");
			// The argument order is swapped from createXMLEventReader_mid11 (String first, then
			// InputStream). The args array passed later must follow the descriptor order.
			createXMLEventReader_mid12 = clazz.GetMethod("createXMLEventReader", "(Ljava/lang/String;Ljava/io/InputStream;)Ljavax/xml/stream/XMLEventReader;");
			createXMLEventReader_mid13 = clazz.GetMethod("createXMLEventReader", "(Ljava/io/Reader;)Ljavax/xml/stream/XMLEventReader;");
			createXMLEventReader_mid14 = clazz.GetMethod("createXMLEventReader", "(Ljava/lang/String;Ljava/io/Reader;)Ljavax/xml/stream/XMLEventReader;");
			createXMLEventReader_mid15 = clazz.GetMethod("createXMLEventReader", "(Ljavax/xml/stream/XMLStreamReader;)Ljavax/xml/stream/XMLEventReader;");
			createXMLStreamReader_mid16 = clazz.GetMethod("createXMLStreamReader", "(Ljava/io/Reader;)Ljavax/xml/stream/XMLStreamReader;");
			createXMLStreamReader_mid17 = clazz.GetMethod("createXMLStreamReader", "(Ljavax/xml/transform/Source;)Ljavax/xml/stream/XMLStreamReader;");
			createXMLStreamReader_mid18 = clazz.GetMethod("createXMLStreamReader", "(Ljava/io/InputStream;)Ljavax/xml/stream/XMLStreamReader;");
			createXMLStreamReader_mid19 = clazz.GetMethod("createXMLStreamReader", "(Ljava/io/InputStream;Ljava/lang/String;)Ljavax/xml/stream/XMLStreamReader;");
			createXMLStreamReader_mid20 = clazz.GetMethod("createXMLStreamReader", "(Ljava/lang/String;Ljava/io/InputStream;)Ljavax/xml/stream/XMLStreamReader;");
			createXMLStreamReader_mid21 = clazz.GetMethod("createXMLStreamReader", "(Ljava/lang/String;Ljava/io/Reader;)Ljavax/xml/stream/XMLStreamReader;");
			getEventAllocator_mid22 = clazz.GetMethod("getEventAllocator", "()Ljavax/xml/stream/util/XMLEventAllocator;");
			getXMLReporter_mid23 = clazz.GetMethod("getXMLReporter", "()Ljavax/xml/stream/XMLReporter;");
			getXMLResolver_mid24 = clazz.GetMethod("getXMLResolver", "()Ljavax/xml/stream/XMLResolver;");
			isPropertySupported_mid25 = clazz.GetMethod("isPropertySupported", "(Ljava/lang/String;)Z");
			setEventAllocator_mid26 = clazz.GetMethod("setEventAllocator", "(Ljavax/xml/stream/util/XMLEventAllocator;)V");
			setXMLResolver_mid27 = clazz.GetMethod("setXMLResolver", "(Ljavax/xml/stream/XMLResolver;)V");
		}

		/// <summary>
		/// Used by derived wrappers that build a new Java object through a resolved constructor,
		/// forwarding the arguments unchanged.
		/// </summary>
		protected XMLInputFactory(Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {
		}

		/// <summary>
		/// Wraps an existing Java reference. This is the path the static factory methods use, by
		/// way of XMLInputFactoryJNIImpl.
		/// </summary>
		public XMLInputFactory(Caffeine.Jni.JObject other) : base(other) {
		}

		private static readonly Caffeine.Jni.JClass clazz;

		/// <summary>
		/// Exposes the resolved Java class so that other wrappers can check types or resolve
		/// members against it without looking the class up again.
		/// </summary>
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}

		private static readonly Caffeine.Jni.JMethod setProperty_mid0;
		/// <summary>
		/// The abstract members carry no body here. The method handle beside each one is private to
		/// this class, so a derived implementation cannot reach it and must resolve its own handle.
		/// </summary>
		public abstract void setProperty(java.lang.String arg0, java.lang.Object arg1);

		private static readonly Caffeine.Jni.JMethod getProperty_mid1;
		public abstract global::java.lang.Object getProperty(java.lang.String arg0);

		private static readonly Caffeine.Jni.JMethod newInstance_mid2;
		public static global::javax.xml.stream.XMLInputFactory newInstance() {
			// Static Java methods are invoked with a null target. The returned reference is always
			// wrapped in XMLInputFactoryJNIImpl, whatever concrete Java factory class was chosen.
			global::javax.xml.stream.XMLInputFactory result = new global::javax.xml.stream.XMLInputFactoryJNIImpl(newInstance_mid2.CallObject((Caffeine.Jni.JObject)null, new object [0]));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod newInstance_mid3;
		public static global::javax.xml.stream.XMLInputFactory newInstance(java.lang.String arg0, java.lang.ClassLoader arg1) {
			// The arguments go to Java in the order (factory id, class loader), matching the
			// descriptor.
			global::javax.xml.stream.XMLInputFactory result = new global::javax.xml.stream.XMLInputFactoryJNIImpl(newInstance_mid3.CallObject((Caffeine.Jni.JObject)null, new object [] {arg0, arg1}));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod setXMLReporter_mid4;
		public abstract void setXMLReporter(javax.xml.stream.XMLReporter arg0);

		private static readonly Caffeine.Jni.JMethod newFactory_mid5;
		public static global::javax.xml.stream.XMLInputFactory newFactory(java.lang.String arg0, java.lang.ClassLoader arg1) {
			// This follows the same pattern as newInstance(String, ClassLoader) and returns a
			// fresh wrapper on every call. Two calls never share a managed object, even if they
			// reach the same Java factory.
			global::javax.xml.stream.XMLInputFactory result = new global::javax.xml.stream.XMLInputFactoryJNIImpl(newFactory_mid5.CallObject((Caffeine.Jni.JObject)null, new object [] {arg0, arg1}));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod newFactory_mid6;
		public static global::javax.xml.stream.XMLInputFactory newFactory() {
			global::javax.xml.stream.XMLInputFactory result = new global::javax.xml.stream.XMLInputFactoryJNIImpl(newFactory_mid6.CallObject((Caffeine.Jni.JObject)null, new object [0]));
			return result;
		}

		private static readonly Caffeine.Jni.JMethod createFilteredReader_mid7;
		public abstract global::javax.xml.stream.XMLStreamReader createFilteredReader(global::javax.xml.stream.XMLStreamReader arg0, global::javax.xml.stream.StreamFilter arg1);

		private static readonly Caffeine.Jni.JMethod createFilteredReader_mid8;
		public abstract global::javax.xml.stream.XMLEventReader createFilteredReader(global::javax.xml.stream.XMLEventReader arg0, global::javax.xml.stream.EventFilter arg1);

		private static readonly Caffeine.Jni.JMethod createXMLEventReader_mid9;
		public abstract global::javax.xml.stream.XMLEventReader createXMLEventReader(javax.xml.transform.Source arg0);

		private static readonly Caffeine.Jni.JMethod createXMLEventReader_mid10;
		public abstract global::javax.xml.stream.XMLEventReader createXMLEventReader(java.io.InputStream arg0);

		private static readonly Caffeine.Jni.JMethod createXMLEventReader_mid11;
		public abstract global::javax.xml.stream.XMLEventReader createXMLEventReader(java.io.InputStream arg0, java.lang.String arg1);

		private static readonly Caffeine.Jni.JMethod createXMLEventReader_mid12;
		public abstract global::javax.xml.stream.XMLEventReader createXMLEventReader(java.lang.String arg0, java.io.InputStream arg1);

		private static readonly Caffeine.Jni.JMethod createXMLEventReader_mid13;
		public abstract global::javax.xml.stream.XMLEventReader createXMLEventReader(java.io.Reader arg0);

		private static readonly Caffeine.Jni.JMethod createXMLEventReader_mid14;
		public abstract global::javax.xml.stream.XMLEventReader createXMLEventReader(java.lang.String arg0, java.io.Reader arg1);

		private static readonly Caffeine.Jni.JMethod createXMLEventReader_mid15;
		public abstract global::javax.xml.stream.XMLEventReader createXMLEventReader(global::javax.xml.stream.XMLStreamReader arg0);

		private static readonly Caffeine.Jni.JMethod createXMLStreamReader_mid16;
		public abstract global::javax.xml.stream.XMLStreamReader createXMLStreamReader(java.io.Reader arg0);

		private static readonly Caffeine.Jni.JMethod createXMLStreamReader_mid17;
		public abstract global::javax.xml.stream.XMLStreamReader createXMLStreamReader(javax.xml.transform.Source arg0);

		private static readonly Caffeine.Jni.JMethod createXMLStreamReader_mid18;
		public abstract global::javax.xml.stream.XMLStreamReader createXMLStreamReader(java.io.InputStream arg0);

		private static readonly Caffeine.Jni.JMethod createXMLStreamReader_mid19;
		public abstract global::javax.xml.stream.XMLStreamReader createXMLStreamReader(java.io.InputStream arg0, java.lang.String arg1);

		private static readonly Caffeine.Jni.JMethod createXMLStreamReader_mid20;
		public abstract global::javax.xml.stream.XMLStreamReader createXMLStreamReader(java.lang.String arg0, java.io.InputStream arg1);

		private static readonly Caffeine.Jni.JMethod createXMLStreamReader_mid21;
		public abstract global::javax.xml.stream.XMLStreamReader createXMLStreamReader(java.lang.String arg0, java.io.Reader arg1);

		private static readonly Caffeine.Jni.JMethod getEventAllocator_mid22;
		public abstract global::javax.xml.stream.util.XMLEventAllocator getEventAllocator();

		private static readonly Caffeine.Jni.JMethod getXMLReporter_mid23;
		public abstract global::javax.xml.stream.XMLReporter getXMLReporter();

		private static readonly Caffeine.Jni.JMethod getXMLResolver_mid24;
		public abstract global::javax.xml.stream.XMLResolver getXMLResolver();

		private static readonly Caffeine.Jni.JMethod isPropertySupported_mid25;
		public abstract bool isPropertySupported(java.lang.String arg0);

		private static readonly Caffeine.Jni.JMethod setEventAllocator_mid26;
		public abstract void setEventAllocator(global::javax.xml.stream.util.XMLEventAllocator arg0);

		private static readonly Caffeine.Jni.JMethod setXMLResolver_mid27;
		public abstract void setXMLResolver(global::javax.xml.stream.XMLResolver arg0);
	}

} // namespace javax.xml.stream
