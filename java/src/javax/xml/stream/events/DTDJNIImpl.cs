/*
 * Wraps a Java DTD event object so that .NET code can read it through JNI. The static constructor
 * resolves the Java DTD interface and each of its methods once, by name and JNI descriptor. Each
 * instance method then calls its handle on the wrapped object. Object results come back wrapped in
 * .NET wrapper types, while int and boolean results are returned directly as values. The static
 * JClass property exposes the same class handle to other code.
 */
namespace javax.xml.stream.events
{
	
	using Caffeine.Jni;
	/// <summary> DTD
	/// Defines the XML Event that contains the document
	/// type declaration
	/// classes that do not implement this interface.
	/// 
	/// </summary>
	public sealed class DTDJNIImpl : java.lang.Object, DTD
	{
		/// <summary>
		/// Handle for javax/xml/stream/events/DTD. Every handle below is looked up on this one
		/// class, including the general event methods such as isStartElement.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod getEntities_mid0;
		private static readonly Caffeine.Jni.JMethod getDocumentTypeDeclaration_mid1;
		private static readonly Caffeine.Jni.JMethod getNotations_mid2;
		private static readonly Caffeine.Jni.JMethod getProcessedDTD_mid3;
		private static readonly Caffeine.Jni.JMethod getLocation_mid4;
		private static readonly Caffeine.Jni.JMethod getEventType_mid5;
		private static readonly Caffeine.Jni.JMethod isStartElement_mid6;
		private static readonly Caffeine.Jni.JMethod isCharacters_mid7;
		private static readonly Caffeine.Jni.JMethod isEndElement_mid8;
		private static readonly Caffeine.Jni.JMethod isAttribute_mid9;
		private static readonly Caffeine.Jni.JMethod asCharacters_mid10;
		private static readonly Caffeine.Jni.JMethod asEndElement_mid11;
		private static readonly Caffeine.Jni.JMethod asStartElement_mid12;
		private static readonly Caffeine.Jni.JMethod getSchemaType_mid13;
		private static readonly Caffeine.Jni.JMethod isEndDocument_mid14;
		private static readonly Caffeine.Jni.JMethod isEntityReference_mid15;
		private static readonly Caffeine.Jni.JMethod isProcessingInstruction_mid16;
		private static readonly Caffeine.Jni.JMethod isStartDocument_mid17;
		private static readonly Caffeine.Jni.JMethod writeAsEncodedUnicode_mid18;
		private static readonly Caffeine.Jni.JMethod isNamespace_mid19;
		
		
		/// <summary>
		/// Runs once, before the type is first used. The handles are shared by every instance, and
		/// a throwing lookup leaves the type unusable.
		/// </summary>
		static DTDJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/events/DTD");
			// getEntities and getNotations both use ()Ljava/util/List;, which is a no-argument
			// method returning a Java List.
			getEntities_mid0 = clazz.GetMethod("getEntities", "()Ljava/util/List;");
			getDocumentTypeDeclaration_mid1 = clazz.GetMethod("getDocumentTypeDeclaration", "()Ljava/lang/String;");
			getNotations_mid2 = clazz.GetMethod("getNotations", "()Ljava/util/List;");
			getProcessedDTD_mid3 = clazz.GetMethod("getProcessedDTD", "()Ljava/lang/Object;");
			getLocation_mid4 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
			getEventType_mid5 = clazz.GetMethod("getEventType", "()I");
			isStartElement_mid6 = clazz.GetMethod("isStartElement", "()Z");
			isCharacters_mid7 = clazz.GetMethod("isCharacters", "()Z");
			isEndElement_mid8 = clazz.GetMethod("isEndElement", "()Z");
			isAttribute_mid9 = clazz.GetMethod("isAttribute", "()Z");
			asCharacters_mid10 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
			asEndElement_mid11 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
			asStartElement_mid12 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
			getSchemaType_mid13 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
			isEndDocument_mid14 = clazz.GetMethod("isEndDocument", "()Z");
			isEntityReference_mid15 = clazz.GetMethod("isEntityReference", "()Z");
			isProcessingInstruction_mid16 = clazz.GetMethod("isProcessingInstruction", "()Z");
			isStartDocument_mid17 = clazz.GetMethod("isStartDocument", "()Z");
			writeAsEncodedUnicode_mid18 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
			isNamespace_mid19 = clazz.GetMethod("isNamespace", "()Z");
		}
		
		public DTDJNIImpl(Caffeine.Jni.JObject other):base(other)
		{
		}
		
		/// <summary>
		/// Returns the handle resolved in the static constructor. No new lookup is made.
		/// </summary>
		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public java.util.List  getEntities()
		{
			// The returned Java List is wrapped in ListJNIImpl. Its elements are not converted
			// here.
			java.util.ListJNIImpl _real = new java.util.ListJNIImpl(getEntities_mid0.CallObject(this));
			return _real;
		}
		
		public java.lang.String  getDocumentTypeDeclaration()
		{
			// The result is wrapped as java.lang.String, not converted to a .NET string.
			java.lang.String _real = new java.lang.String(getDocumentTypeDeclaration_mid1.CallObject(this));
			return _real;
		}
		
		public java.util.List  getNotations()
		{
			java.util.ListJNIImpl _real = new java.util.ListJNIImpl(getNotations_mid2.CallObject(this));
			return _real;
		}
		
		public java.lang.Object  getProcessedDTD()
		{
			// Because the Java method is declared to return java.lang.Object, the result is
			// wrapped only as a plain Object.
			java.lang.Object _real = new java.lang.Object(getProcessedDTD_mid3.CallObject(this));
			return _real;
		}
		
		public Location  getLocation()
		{
			LocationJNIImpl _real = new LocationJNIImpl(getLocation_mid4.CallObject(this));
			return _real;
		}
		
		public int  getEventType()
		{
			// A primitive result such as this int is returned directly, with no wrapper.
			int _real = getEventType_mid5.CallInt(this);
			return _real;
		}
		
		public bool  isStartElement()
		{
			bool _real = isStartElement_mid6.CallBoolean(this);
			return _real;
		}
		
		public bool  isCharacters()
		{
			bool _real = isCharacters_mid7.CallBoolean(this);
			return _real;
		}
		
		public bool  isEndElement()
		{
			bool _real = isEndElement_mid8.CallBoolean(this);
			return _real;
		}
		
		public bool  isAttribute()
		{
			bool _real = isAttribute_mid9.CallBoolean(this);
			return _real;
		}
		
		public Characters  asCharacters()
		{
			// The result is wrapped as CharactersJNIImpl with no check of the event type in this
			// method. For a DTD event, the outcome is whatever the Java method returns or throws.
			CharactersJNIImpl _real = new CharactersJNIImpl(asCharacters_mid10.CallObject(this));
			return _real;
		}
		
		public EndElement  asEndElement()
		{
			EndElementJNIImpl _real = new EndElementJNIImpl(asEndElement_mid11.CallObject(this));
			return _real;
		}
		
		public StartElement  asStartElement()
		{
			StartElementJNIImpl _real = new StartElementJNIImpl(asStartElement_mid12.CallObject(this));
			return _real;
		}
		
		public javax.xml.nameSpace.QName  getSchemaType()
		{
			// The QName is built directly from the returned reference, unlike interface results,
			// which use JNIImpl wrappers.
			javax.xml.nameSpace.QName _real = new javax.xml.nameSpace.QName(getSchemaType_mid13.CallObject(this));
			return _real;
		}
		
		public bool  isEndDocument()
		{
			bool _real = isEndDocument_mid14.CallBoolean(this);
			return _real;
		}
		
		public bool  isEntityReference()
		{
			bool _real = isEntityReference_mid15.CallBoolean(this);
			return _real;
		}
		
		public bool  isProcessingInstruction()
		{
			bool _real = isProcessingInstruction_mid16.CallBoolean(this);
			return _real;
		}
		
		public bool  isStartDocument()
		{
			bool _real = isStartDocument_mid17.CallBoolean(this);
			return _real;
		}
		
		public void  writeAsEncodedUnicode(java.io.Writer arg0)
		{
			// The Java method writes to the given Java Writer. This call returns nothing and keeps
			// no reference to the writer on the .NET side.
			writeAsEncodedUnicode_mid18.CallVoid(this, arg0);
		}
		
		public bool  isNamespace()
		{
			// Like the other is... methods, this returns the Java boolean directly.
			bool _real = isNamespace_mid19.CallBoolean(this);
			return _real;
		}
	}
}
