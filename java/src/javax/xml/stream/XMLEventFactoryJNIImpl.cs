/*
 * Wraps a Java XMLEventFactory object so that .NET code can create StAX event objects through JNI.
 * A static constructor resolves the Java class and every factory method once, each by name and JNI
 * type descriptor. It stores the handles in static fields shared by all instances. Each override
 * calls its stored handle on the wrapped Java object, passing its arguments unchanged. It then
 * wraps the returned Java reference in the matching event wrapper from javax.xml.stream.events.
 * Instances add no fields of their own, so the static method handles are the only state shared
 * between calls.
 */
namespace javax.xml.stream
{
	using Caffeine.Jni;
	/// <summary>
	/// An XMLEventFactory allows the creation of
	/// XMLEvent objects.
	/// Reusebility of XML Events.
	/// XML Event objects are
	/// reusable objects and not
	/// tied to the lifetime of a
	/// XMLEventReader.
	/// <para>
	/// </para>
	/// For example the following is valid:
	/// <para>
	/// </para>
	/// <verbatim>
	/// while(eventReader.hasNext()){
	/// events.add(eventReader.nextEvent());
	/// }
	/// </para>
	/// <para>
	/// </para>
	/// In this example the events in the event
	/// queue may be used normally after the stream
	/// has been closed.
	/// <para>
	/// </para>
	/// XMLEventFactory as a Service Provider
	/// <para>
	/// </para>
	/// For details on service lookup methodology, please see the API summary in
	/// javax.xml.stream.XMLInputFactory.
	/// XMLEventFactory singletons have the same thread safety as XMLInputFactory. Please
	/// see javax.xml.stream.XMLInputFactory for more details.
	/// 
	/// </para>
	/// </verbatim>
	/// 
	/// </summary>
	/// <seealso cref="XMLEvent">
	/// </seealso>
	public sealed class XMLEventFactoryJNIImpl : XMLEventFactory
	{
		/// <summary>
		/// Handle to the Java class javax/xml/stream/XMLEventFactory. Every method handle below is
		/// looked up on this one class.
		/// </summary>
		private static readonly JClass clazz;
		private static readonly JMethod setLocation_mid2;
		/// <summary>
		/// There is one handle per Java overload. Fields that share a method name, such as the
		/// three createAttribute handles, differ only in the descriptor used to find them. Each
		/// override must use the handle whose descriptor matches its own parameter list, or the
		/// argument count and types sent to Java will not match.
		/// </summary>
		private static readonly JMethod createAttribute_mid3;
		private static readonly JMethod createAttribute_mid4;
		private static readonly JMethod createAttribute_mid5;
		private static readonly JMethod createComment_mid6;
		private static readonly JMethod createEntityReference_mid7;
		private static readonly JMethod createProcessingInstruction_mid8;
		private static readonly JMethod createCData_mid9;
		private static readonly JMethod createCharacters_mid10;
		private static readonly JMethod createEndDocument_mid11;
		/// <summary>
		/// createEndElement has three overloads. There is a three-string form, a QName plus
		/// namespace iterator form, and a three-string plus iterator form.
		/// </summary>
		private static readonly JMethod createEndElement_mid12;
		private static readonly JMethod createEndElement_mid13;
		private static readonly JMethod createEndElement_mid14;
		private static readonly JMethod createNamespace_mid15;
		private static readonly JMethod createNamespace_mid16;
		private static readonly JMethod createStartDocument_mid17;
		private static readonly JMethod createStartDocument_mid18;
		private static readonly JMethod createStartDocument_mid19;
		private static readonly JMethod createStartDocument_mid20;
		/// <summary>
		/// There are four createStartElement handles. The six-parameter form adds a
		/// NamespaceContext after the attribute and namespace iterators. The QName form takes the
		/// element name as one object instead of three strings.
		/// </summary>
		private static readonly JMethod createStartElement_mid21;
		private static readonly JMethod createStartElement_mid22;
		private static readonly JMethod createStartElement_mid23;
		private static readonly JMethod createStartElement_mid24;
		private static readonly JMethod createDTD_mid25;
		private static readonly JMethod createIgnorableSpace_mid26;
		private static readonly JMethod createSpace_mid27;
		
		
		/// <summary>
		/// Runs once, before the type is first used, so the class and method lookups are paid for a
		/// single time and shared by all instances. If any lookup here throws, C# reports a type
		/// initialization failure, and the type cannot be used again in that process.
		/// </summary>
		static XMLEventFactoryJNIImpl()
		{
			// The Java class is named in JNI internal form, with slashes in place of dots.
			clazz = JClass.ForName("javax/xml/stream/XMLEventFactory");
			setLocation_mid2 = clazz.GetMethod("setLocation", "(Ljavax/xml/stream/Location;)V");
			// The createAttribute overloads are told apart only by descriptor. This one takes four
			// strings, the next takes two strings, and the one after takes a QName and a string.
			createAttribute_mid3 = clazz.GetMethod("createAttribute", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/Attribute;");
			createAttribute_mid4 = clazz.GetMethod("createAttribute", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/Attribute;");
			createAttribute_mid5 = clazz.GetMethod("createAttribute", "(Ljavax/xml/namespace/QName;Ljava/lang/String;)Ljavax/xml/stream/events/Attribute;");
			createComment_mid6 = clazz.GetMethod("createComment", "(Ljava/lang/String;)Ljavax/xml/stream/events/Comment;");
			createEntityReference_mid7 = clazz.GetMethod("createEntityReference", "(Ljava/lang/String;Ljavax/xml/stream/events/EntityDeclaration;)Ljavax/xml/stream/events/EntityReference;");
			createProcessingInstruction_mid8 = clazz.GetMethod("createProcessingInstruction", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/ProcessingInstruction;");
			createCData_mid9 = clazz.GetMethod("createCData", "(Ljava/lang/String;)Ljavax/xml/stream/events/Characters;");
			createCharacters_mid10 = clazz.GetMethod("createCharacters", "(Ljava/lang/String;)Ljavax/xml/stream/events/Characters;");
			createEndDocument_mid11 = clazz.GetMethod("createEndDocument", "()Ljavax/xml/stream/events/EndDocument;");
			createEndElement_mid12 = clazz.GetMethod("createEndElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/EndElement;");
			createEndElement_mid13 = clazz.GetMethod("createEndElement", "(Ljavax/xml/namespace/QName;Ljava/util/Iterator;)Ljavax/xml/stream/events/EndElement;");
			createEndElement_mid14 = clazz.GetMethod("createEndElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/util/Iterator;)Ljavax/xml/stream/events/EndElement;");
			createNamespace_mid15 = clazz.GetMethod("createNamespace", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/Namespace;");
			createNamespace_mid16 = clazz.GetMethod("createNamespace", "(Ljava/lang/String;)Ljavax/xml/stream/events/Namespace;");
			createStartDocument_mid17 = clazz.GetMethod("createStartDocument", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/StartDocument;");
			createStartDocument_mid18 = clazz.GetMethod("createStartDocument", "()Ljavax/xml/stream/events/StartDocument;");
			createStartDocument_mid19 = clazz.GetMethod("createStartDocument", "(Ljava/lang/String;)Ljavax/xml/stream/events/StartDocument;");
			// The trailing Z in the parameter list is the Java boolean that the bool overload of
			// createStartDocument passes through.
			createStartDocument_mid20 = clazz.GetMethod("createStartDocument", "(Ljava/lang/String;Ljava/lang/String;Z)Ljavax/xml/stream/events/StartDocument;");
			createStartElement_mid21 = clazz.GetMethod("createStartElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/util/Iterator;Ljava/util/Iterator;Ljavax/xml/namespace/NamespaceContext;)Ljavax/xml/stream/events/StartElement;");
			createStartElement_mid22 = clazz.GetMethod("createStartElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/StartElement;");
			createStartElement_mid23 = clazz.GetMethod("createStartElement", "(Ljavax/xml/namespace/QName;Ljava/util/Iterator;Ljava/util/Iterator;)Ljavax/xml/stream/events/StartElement;");
			createStartElement_mid24 = clazz.GetMethod("createStartElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/util/Iterator;Ljava/util/Iterator;)Ljavax/xml/stream/events/StartElement;");
			createDTD_mid25 = clazz.GetMethod("createDTD", "(Ljava/lang/String;)Ljavax/xml/stream/events/DTD;");
			createIgnorableSpace_mid26 = clazz.GetMethod("createIgnorableSpace", "(Ljava/lang/String;)Ljavax/xml/stream/events/Characters;");
			createSpace_mid27 = clazz.GetMethod("createSpace", "(Ljava/lang/String;)Ljavax/xml/stream/events/Characters;");
		}
		
		/// <summary>
		/// Wraps an existing Java factory reference. Every call below is made with this wrapper as
		/// the target, so all of them act on that one Java object.
		/// </summary>
		public XMLEventFactoryJNIImpl(JObject other):base(other)
		{
		}
		public override void  setLocation(Location arg0)
		{
			// The location goes to the Java-side factory held by this wrapper. Nothing is stored
			// on the .NET side.
			setLocation_mid2.CallVoid(this, arg0);
		}
		
		public override javax.xml.stream.events.Attribute  createAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3)
		{
			// The Java result is wrapped in AttributeJNIImpl and returned as the Attribute
			// interface. Arguments are passed on as given, with no null check or conversion in
			// this method.
			javax.xml.stream.events.AttributeJNIImpl _real = new javax.xml.stream.events.AttributeJNIImpl(createAttribute_mid3.CallObject(this, arg0, arg1, arg2, arg3));
			return _real;
		}
		
		public override javax.xml.stream.events.Attribute  createAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			// The two-string overload uses handle mid4, whose descriptor lists exactly two String
			// parameters.
			javax.xml.stream.events.AttributeJNIImpl _real = new javax.xml.stream.events.AttributeJNIImpl(createAttribute_mid4.CallObject(this, arg0, arg1));
			return _real;
		}
		
		public override javax.xml.stream.events.Attribute  createAttribute(javax.xml.nameSpace.QName arg0, java.lang.String arg1)
		{
			// The QName overload uses mid5. The QName object is passed as the first Java argument,
			// matching the descriptor.
			javax.xml.stream.events.AttributeJNIImpl _real = new javax.xml.stream.events.AttributeJNIImpl(createAttribute_mid5.CallObject(this, arg0, arg1));
			return _real;
		}
		
		public override javax.xml.stream.events.Comment  createComment(java.lang.String arg0)
		{
			// Comment and entity reference results are wrapped in their own JNIImpl types in the
			// same way as attributes.
			javax.xml.stream.events.CommentJNIImpl _real = new javax.xml.stream.events.CommentJNIImpl(createComment_mid6.CallObject(this, arg0));
			return _real;
		}
		
		public override javax.xml.stream.events.EntityReference  createEntityReference(java.lang.String arg0, javax.xml.stream.events.EntityDeclaration arg1)
		{
			javax.xml.stream.events.EntityReferenceJNIImpl _real = new javax.xml.stream.events.EntityReferenceJNIImpl(createEntityReference_mid7.CallObject(this, arg0, arg1));
			return _real;
		}
		
		public override javax.xml.stream.events.ProcessingInstruction  createProcessingInstruction(java.lang.String arg0, java.lang.String arg1)
		{
			// The two strings are passed in order as the two String parameters of the Java method.
			javax.xml.stream.events.ProcessingInstructionJNIImpl _real = new javax.xml.stream.events.ProcessingInstructionJNIImpl(createProcessingInstruction_mid8.CallObject(this, arg0, arg1));
			return _real;
		}
		
		public override javax.xml.stream.events.Characters  createCData(java.lang.String arg0)
		{
			// CData, plain characters, ignorable space and space events all come back as
			// CharactersJNIImpl. Only the Java method invoked differs, so the wrapper type alone
			// does not tell these kinds apart.
			javax.xml.stream.events.CharactersJNIImpl _real = new javax.xml.stream.events.CharactersJNIImpl(createCData_mid9.CallObject(this, arg0));
			return _real;
		}
		
		public override javax.xml.stream.events.Characters  createCharacters(java.lang.String arg0)
		{
			javax.xml.stream.events.CharactersJNIImpl _real = new javax.xml.stream.events.CharactersJNIImpl(createCharacters_mid10.CallObject(this, arg0));
			return _real;
		}
		
		public override javax.xml.stream.events.EndDocument  createEndDocument()
		{
			// This method takes no arguments, so only the target object is passed to the call.
			javax.xml.stream.events.EndDocumentJNIImpl _real = new javax.xml.stream.events.EndDocumentJNIImpl(createEndDocument_mid11.CallObject(this));
			return _real;
		}
		
		public override javax.xml.stream.events.EndElement  createEndElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			// The three-string form uses mid12. Its descriptor has no Iterator, so no namespace
			// list is sent.
			javax.xml.stream.events.EndElementJNIImpl _real = new javax.xml.stream.events.EndElementJNIImpl(createEndElement_mid12.CallObject(this, arg0, arg1, arg2));
			return _real;
		}
		
		public override javax.xml.stream.events.EndElement  createEndElement(javax.xml.nameSpace.QName arg0, java.util.Iterator arg1)
		{
			// The QName is paired with an iterator of namespaces. Both are passed as the object
			// arguments that the descriptor declares as QName and java/util/Iterator.
			javax.xml.stream.events.EndElementJNIImpl _real = new javax.xml.stream.events.EndElementJNIImpl(createEndElement_mid13.CallObject(this, arg0, arg1));
			return _real;
		}
		
		public override javax.xml.stream.events.EndElement  createEndElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.util.Iterator arg3)
		{
			// Uses mid14, the handle whose descriptor has an Iterator after three strings. mid12
			// would not match this argument count.
			javax.xml.stream.events.EndElementJNIImpl _real = new javax.xml.stream.events.EndElementJNIImpl(createEndElement_mid14.CallObject(this, arg0, arg1, arg2, arg3));
			return _real;
		}
		
		public override javax.xml.stream.events.Namespace  createNamespace(java.lang.String arg0, java.lang.String arg1)
		{
			// The two-string overload maps to mid15 and the one-string overload below maps to
			// mid16. The choice depends only on how many strings are given.
			javax.xml.stream.events.NamespaceJNIImpl _real = new javax.xml.stream.events.NamespaceJNIImpl(createNamespace_mid15.CallObject(this, arg0, arg1));
			return _real;
		}
		
		public override javax.xml.stream.events.Namespace  createNamespace(java.lang.String arg0)
		{
			javax.xml.stream.events.NamespaceJNIImpl _real = new javax.xml.stream.events.NamespaceJNIImpl(createNamespace_mid16.CallObject(this, arg0));
			return _real;
		}
		
		/// <summary>
		/// Each createStartDocument overload picks its handle by parameter list: no arguments uses
		/// mid18, one string uses mid19, two strings use mid17, and two strings plus a bool use
		/// mid20.
		/// </summary>
		public override javax.xml.stream.events.StartDocument  createStartDocument(java.lang.String arg0, java.lang.String arg1)
		{
			javax.xml.stream.events.StartDocumentJNIImpl _real = new javax.xml.stream.events.StartDocumentJNIImpl(createStartDocument_mid17.CallObject(this, arg0, arg1));
			return _real;
		}
		
		public override javax.xml.stream.events.StartDocument  createStartDocument()
		{
			// No arguments are sent, matching the empty parameter list of the mid18 descriptor.
			javax.xml.stream.events.StartDocumentJNIImpl _real = new javax.xml.stream.events.StartDocumentJNIImpl(createStartDocument_mid18.CallObject(this));
			return _real;
		}
		
		public override javax.xml.stream.events.StartDocument  createStartDocument(java.lang.String arg0)
		{
			javax.xml.stream.events.StartDocumentJNIImpl _real = new javax.xml.stream.events.StartDocumentJNIImpl(createStartDocument_mid19.CallObject(this, arg0));
			return _real;
		}
		
		public override javax.xml.stream.events.StartDocument  createStartDocument(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			// The bool is passed straight to the call for the Java boolean parameter that the
			// descriptor marks with Z.
			javax.xml.stream.events.StartDocumentJNIImpl _real = new javax.xml.stream.events.StartDocumentJNIImpl(createStartDocument_mid20.CallObject(this, arg0, arg1, arg2));
			return _real;
		}
		
		public override javax.xml.stream.events.StartElement  createStartElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.util.Iterator arg3, java.util.Iterator arg4, javax.xml.nameSpace.NamespaceContext arg5)
		{
			// Six arguments are passed in descriptor order: three strings, two iterators, then a
			// NamespaceContext.
			javax.xml.stream.events.StartElementJNIImpl _real = new javax.xml.stream.events.StartElementJNIImpl(createStartElement_mid21.CallObject(this, arg0, arg1, arg2, arg3, arg4, arg5));
			return _real;
		}
		
		public override javax.xml.stream.events.StartElement  createStartElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			// The three-string form sends no attribute or namespace iterators, so it matches
			// mid22's three-parameter descriptor.
			javax.xml.stream.events.StartElementJNIImpl _real = new javax.xml.stream.events.StartElementJNIImpl(createStartElement_mid22.CallObject(this, arg0, arg1, arg2));
			return _real;
		}
		
		public override javax.xml.stream.events.StartElement  createStartElement(javax.xml.nameSpace.QName arg0, java.util.Iterator arg1, java.util.Iterator arg2)
		{
			// The QName is followed by the two iterators, in the same order as the mid23
			// descriptor.
			javax.xml.stream.events.StartElementJNIImpl _real = new javax.xml.stream.events.StartElementJNIImpl(createStartElement_mid23.CallObject(this, arg0, arg1, arg2));
			return _real;
		}
		
		public override javax.xml.stream.events.StartElement  createStartElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.util.Iterator arg3, java.util.Iterator arg4)
		{
			// Five arguments are passed: three strings and two iterators, without a
			// NamespaceContext.
			javax.xml.stream.events.StartElementJNIImpl _real = new javax.xml.stream.events.StartElementJNIImpl(createStartElement_mid24.CallObject(this, arg0, arg1, arg2, arg3, arg4));
			return _real;
		}
		
		public override javax.xml.stream.events.DTD  createDTD(java.lang.String arg0)
		{
			// The result is wrapped in DTDJNIImpl, which reads the DTD event through its own JNI
			// handles.
			javax.xml.stream.events.DTDJNIImpl _real = new javax.xml.stream.events.DTDJNIImpl(createDTD_mid25.CallObject(this, arg0));
			return _real;
		}
		
		public override javax.xml.stream.events.Characters  createIgnorableSpace(java.lang.String arg0)
		{
			// Wrapped as CharactersJNIImpl, like the other character-type events.
			javax.xml.stream.events.CharactersJNIImpl _real = new javax.xml.stream.events.CharactersJNIImpl(createIgnorableSpace_mid26.CallObject(this, arg0));
			return _real;
		}
		
		public override javax.xml.stream.events.Characters  createSpace(java.lang.String arg0)
		{
			// Same pattern as createIgnorableSpace, but calling the Java createSpace method
			// through mid27.
			javax.xml.stream.events.CharactersJNIImpl _real = new javax.xml.stream.events.CharactersJNIImpl(createSpace_mid27.CallObject(this, arg0));
			return _real;
		}
	}
}
