namespace javax.xml.stream.events
{

	/// <summary>
	/// Declares an internal entity replacement text. An EntityDeclaration event expose the
	/// following information: 
	/// <ul>
	/// <li>The entity name
	/// <li>The replacement text
	/// <li>All available XML declaration information
	/// <li>Encoding information
	/// </ul>
	/// Most processes can ignore this event. This event is only necessary for processors which
	/// are expanding internal entities.
	/// 
	/// <p> Processors which do not wish to expand entities should retain any unknown entity references and
	/// report the entity reference event. Thus the occurrence of entity expansion in the
	/// stream is no longer transparent to the calling application.
	/// 
	/// <p> Processors which wish to have entity declaration processing events but do not wish to expand
	/// entities referenced in documents must create an entity reference event when an unknown entity is
	/// used and then reparse the replacement text from the declaration event.
	/// 
	/// <p> An event subclass can be return to the application if desired, however the
	/// location information and any namespace context must be preserved.
	/// 
	/// <p> The definitions of the terms Internal Entity in the XML specification:
	/// 
	/// <p> An internal entity is a parsed entity whose replacement text is given in an entity declaration
	/// 
	/// <p> The EntityDeclaration class MUST NOT be reported by allocators,
	/// only by parsers.
	/// 
	/// @see javax.xml.stream.events.DTD
	/// 
	/// </summary>
	public sealed class EntityDeclarationJNIImpl : java.lang.Object, EntityDeclaration, XMLEvent, XMLStreamConstants
	{
		/// <summary>
		/// Resolves the EntityDeclaration interface and its method IDs once. The same failure rule
		/// as the reader's type initializer applies: any bad signature disables the whole type.
		/// </summary>
		static EntityDeclarationJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/events/EntityDeclaration");
			getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			getPublicId_mid1 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
			getSystemId_mid2 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
			getBaseURI_mid3 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getNotationName_mid4 = clazz.GetMethod("getNotationName", "()Ljava/lang/String;");
			getReplacementText_mid5 = clazz.GetMethod("getReplacementText", "()Ljava/lang/String;");
			getLocation_mid6 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
			getEventType_mid7 = clazz.GetMethod("getEventType", "()I");
			isStartElement_mid8 = clazz.GetMethod("isStartElement", "()Z");
			isCharacters_mid9 = clazz.GetMethod("isCharacters", "()Z");
			isEndElement_mid10 = clazz.GetMethod("isEndElement", "()Z");
			isAttribute_mid11 = clazz.GetMethod("isAttribute", "()Z");
			asCharacters_mid12 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
			asEndElement_mid13 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
			asStartElement_mid14 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
			getSchemaType_mid15 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
			isEndDocument_mid16 = clazz.GetMethod("isEndDocument", "()Z");
			isEntityReference_mid17 = clazz.GetMethod("isEntityReference", "()Z");
			isProcessingInstruction_mid18 = clazz.GetMethod("isProcessingInstruction", "()Z");
			isStartDocument_mid19 = clazz.GetMethod("isStartDocument", "()Z");
			writeAsEncodedUnicode_mid20 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
			isNamespace_mid21 = clazz.GetMethod("isNamespace", "()Z");
		}
		public EntityDeclarationJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}


		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		static readonly Caffeine.Jni.JMethod getName_mid0;
		
		/// <summary>
		/// The name of the entity, which may a parameter entity name starting with '%', a general
		/// entity name, or an external DTD subset indicator ("[dtd]"). General entity names are
		/// returned fully resolved with respect to their own context &#64;return the name of the entity,
		/// may return null </summary>
		/// <seealso cref= javax.xml.stream.events.EntityDeclaration </seealso>
		public java.lang.String getName()
		{
			// A Java null comes back wrapped, not as a .NET null, so the "may return null" noted
			// above has to be checked on the wrapper. The same applies to the other string getters
			// in this class.
			return new java.lang.String (getName_mid0.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getPublicId_mid1;
		
		/// <summary>
		/// returns the defined public ID or null if not specified @return the declared or null
		/// </summary>
		public java.lang.String getPublicId()
		{
			return new java.lang.String (getPublicId_mid1.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getSystemId_mid2;
		
		/// <summary>
		/// returns the defined system ID or null if not specified @return the declared or null
		/// </summary>
		public java.lang.String getSystemId()
		{
			return new java.lang.String (getSystemId_mid2.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getBaseURI_mid3;
		
		public java.lang.String getBaseURI()
		{
			return new java.lang.String (getBaseURI_mid3.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getNotationName_mid4;
		
		public java.lang.String getNotationName()
		{
			return new java.lang.String (getNotationName_mid4.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getReplacementText_mid5;
		
		/// <summary>
		/// Depending on the previous settings of the replacement text return null </summary>
		/// <returns> the text that this entity was declared to represent </returns>
		/// <seealso cref= javax.xml.stream.events.EntityDeclaration </seealso>
		public java.lang.String getReplacementText()
		{
			// As with getName, a null replacement text is still returned inside a java.lang.String
			// wrapper.
			return new java.lang.String (getReplacementText_mid5.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getLocation_mid6;
		
		/// <summary>
		/// Returns the location of this event </summary>
		/// <returns> the location of this event where the event started </returns>
		public Location getLocation()
		{
			return new LocationJNIImpl (getLocation_mid6.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getEventType_mid7;
		
		/// <summary>
		/// Returns an integer code for this event. </summary>
		/// <returns> the event type </returns>
		/// <seealso cref= XMLEvent </seealso>
		public int getEventType()
		{
			return getEventType_mid7.CallInt(this);
		}

		static readonly Caffeine.Jni.JMethod isStartElement_mid8;
		
		/// <summary>
		/// Returns true if this is a start element event </summary>
		/// <returns> true if this is a start element event </returns>
		public bool isStartElement()
		{
			return isStartElement_mid8.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isCharacters_mid9;
		
		/// <summary>
		/// Returns true if this is a Characters  event </summary>
		/// <returns> true if this is a Characters  event
		/// </returns>
		public bool isCharacters()
		{
			return isCharacters_mid9.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isEndElement_mid10;
		
		/// <summary>
		/// Returns true if this is an EndElement event </summary>
		/// <returns> true if this is an EndElement event
		/// </returns>
		public bool isEndElement()
		{
			return isEndElement_mid10.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isAttribute_mid11;
		
		/// <summary>
		/// Returns true if this is an Attribute event </summary>
		/// <returns> true if this is an Attribute event
		/// </returns>
		public bool isAttribute()
		{
			return isAttribute_mid11.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod asCharacters_mid12;
		
		/// <summary>
		/// A utility function to check if this event is a Characters event. </summary>
		/// <returns> this event instance typecast to a Characters interface
		/// </returns>
		public Characters asCharacters()
		{
			// Always builds a CharactersJNIImpl, whatever the event type. Whether the cast is
			// valid is decided only by the Java call, which throws on mismatch, so check
			// isCharacters() first.
			return new CharactersJNIImpl (asCharacters_mid12.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod asEndElement_mid13;
		
		/// <summary>
		/// A utility function to check if this event is an EndTag event. </summary>
		/// <returns> this event instance typecast to an EndElement </returns>
		public EndElement asEndElement()
		{
			// Same pattern as asCharacters: guard with isEndElement() first.
			return new EndElementJNIImpl (asEndElement_mid13.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod asStartElement_mid14;
		
		/// <summary>
		/// A utility function to check if this event is a StartElement event. </summary>
		/// <returns> this event instance typecast to a StartElement  </returns>
		public StartElement asStartElement()
		{
			// Same pattern as asCharacters: guard with isStartElement() first.
			return new StartElementJNIImpl (asStartElement_mid14.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getSchemaType_mid15;
		
		public javax.xml.nameSpace.QName getSchemaType()
		{
			// A QName wrapper is created even when Java returns null.
			return new javax.xml.nameSpace.QName (getSchemaType_mid15.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod isEndDocument_mid16;
		
		/// <summary>
		/// Returns true if this is a EndDocument event.  </summary>
		/// <returns> true if this is an EndDocument event. </returns>
		public bool isEndDocument()
		{
			return isEndDocument_mid16.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isEntityReference_mid17;
		
		/// <summary>
		/// Returns true if this is an EntityReference event.  </summary>
		/// <returns> true if this is an EntityReference event. </returns>
		public bool isEntityReference()
		{
			return isEntityReference_mid17.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isProcessingInstruction_mid18;
		
		/// <summary>
		/// Returns true if this is a ProcessingInstruction event.  </summary>
		/// <returns> true if this is a ProcessingInstruction event. </returns>
		public bool isProcessingInstruction()
		{
			return isProcessingInstruction_mid18.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isStartDocument_mid19;
		
		/// <summary>
		/// Returns true if this is a StartDocument event.  </summary>
		/// <returns> true if this is a StartDocument event. </returns>
		public bool isStartDocument()
		{
			return isStartDocument_mid19.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod writeAsEncodedUnicode_mid20;
		
		public void writeAsEncodedUnicode(java.io.Writer arg0)
		{
			// Writes through the Java Writer passed as arg0, so the output goes to a Java stream,
			// not a .NET one.
			writeAsEncodedUnicode_mid20.CallVoid(this, arg0);
		}

		static readonly Caffeine.Jni.JMethod isNamespace_mid21;
		
		/// <summary>
		/// Returns true if this is a Namespace.  </summary>
		/// <returns> true if this is a namespace. </returns>
		public bool isNamespace()
		{
			return isNamespace_mid21.CallBoolean(this);
		}
	}
}
