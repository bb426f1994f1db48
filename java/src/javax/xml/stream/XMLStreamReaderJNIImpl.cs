/*
 * Wraps a Java XMLStreamReader held through JNI so C# code can pull StAX parse events from it. The
 * static constructor resolves the Java interface once and looks up one method ID per operation by
 * name and JNI type descriptor. Each ID is stored in a static readonly field next to the method
 * that uses it. Every instance method forwards its arguments to the wrapped Java object through
 * the matching Call variant, and for object results wraps the returned reference in a C# proxy
 * such as java.lang.String, QName, LocationJNIImpl or NamespaceContextJNIImpl. The Java reader
 * holds all parse state, so cursor moves like next and nextTag change what every getter here
 * returns.
 */
namespace javax.xml.stream
{

	public sealed class XMLStreamReaderJNIImpl : java.lang.Object, XMLStreamReader, XMLStreamConstants
	{
		/// <summary>
		/// C# runs this before the first instance is created or any static member is read, so each
		/// _mid field is set before a wrapper method can use it; an exception thrown here surfaces
		/// as a TypeInitializationException and leaves the type unusable.
		/// </summary>
		static XMLStreamReaderJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/XMLStreamReader");
			getProperty_mid0 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
			getName_mid1 = clazz.GetMethod("getName", "()Ljavax/xml/namespace/QName;");
			hasNext_mid2 = clazz.GetMethod("hasNext", "()Z");
			next_mid3 = clazz.GetMethod("next", "()I");
			getLocation_mid4 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
			close_mid5 = clazz.GetMethod("close", "()V");
			getEncoding_mid6 = clazz.GetMethod("getEncoding", "()Ljava/lang/String;");
			hasName_mid7 = clazz.GetMethod("hasName", "()Z");
			getAttributeCount_mid8 = clazz.GetMethod("getAttributeCount", "()I");
			getAttributeLocalName_mid9 = clazz.GetMethod("getAttributeLocalName", "(I)Ljava/lang/String;");
			getAttributeNamespace_mid10 = clazz.GetMethod("getAttributeNamespace", "(I)Ljava/lang/String;");
			getAttributePrefix_mid11 = clazz.GetMethod("getAttributePrefix", "(I)Ljava/lang/String;");
			getAttributeType_mid12 = clazz.GetMethod("getAttributeType", "(I)Ljava/lang/String;");
			getEventType_mid13 = clazz.GetMethod("getEventType", "()I");
			getNamespaceCount_mid14 = clazz.GetMethod("getNamespaceCount", "()I");
			getNamespacePrefix_mid15 = clazz.GetMethod("getNamespacePrefix", "(I)Ljava/lang/String;");
			getPIData_mid16 = clazz.GetMethod("getPIData", "()Ljava/lang/String;");
			getPITarget_mid17 = clazz.GetMethod("getPITarget", "()Ljava/lang/String;");
			// Overloads share a Java name, so each lookup gives the full descriptor to pick one:
			// here an int, a char array and two ints returning int, versus the no-argument form on
			// the next line returning a char array.
			getTextCharacters_mid18 = clazz.GetMethod("getTextCharacters", "(I[CII)I");
			getTextCharacters_mid19 = clazz.GetMethod("getTextCharacters", "()[C");
			getTextLength_mid20 = clazz.GetMethod("getTextLength", "()I");
			getTextStart_mid21 = clazz.GetMethod("getTextStart", "()I");
			isStartElement_mid22 = clazz.GetMethod("isStartElement", "()Z");
			getAttributeName_mid23 = clazz.GetMethod("getAttributeName", "(I)Ljavax/xml/namespace/QName;");
			getCharacterEncodingScheme_mid24 = clazz.GetMethod("getCharacterEncodingScheme", "()Ljava/lang/String;");
			getElementText_mid25 = clazz.GetMethod("getElementText", "()Ljava/lang/String;");
			getNamespaceContext_mid26 = clazz.GetMethod("getNamespaceContext", "()Ljavax/xml/namespace/NamespaceContext;");
			hasText_mid27 = clazz.GetMethod("hasText", "()Z");
			isAttributeSpecified_mid28 = clazz.GetMethod("isAttributeSpecified", "(I)Z");
			isCharacters_mid29 = clazz.GetMethod("isCharacters", "()Z");
			isEndElement_mid30 = clazz.GetMethod("isEndElement", "()Z");
			isStandalone_mid31 = clazz.GetMethod("isStandalone", "()Z");
			isWhiteSpace_mid32 = clazz.GetMethod("isWhiteSpace", "()Z");
			nextTag_mid33 = clazz.GetMethod("nextTag", "()I");
			// The descriptor orders the parameters as int, String, String with a void result,
			// matching the order in which require passes arg0, arg1 and arg2.
			require_mid34 = clazz.GetMethod("require", "(ILjava/lang/String;Ljava/lang/String;)V");
			standaloneSet_mid35 = clazz.GetMethod("standaloneSet", "()Z");
			getVersion_mid36 = clazz.GetMethod("getVersion", "()Ljava/lang/String;");
			getLocalName_mid37 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			getText_mid38 = clazz.GetMethod("getText", "()Ljava/lang/String;");
			getAttributeValue_mid39 = clazz.GetMethod("getAttributeValue", "(I)Ljava/lang/String;");
			// As with getTextCharacters, the descriptor picks the overload: the (I) form reads an
			// attribute by index and this two-String form by namespace and local name;
			// getNamespaceURI likewise has String, no-argument and int forms in the next three
			// lookups.
			getAttributeValue_mid40 = clazz.GetMethod("getAttributeValue", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getNamespaceURI_mid41 = clazz.GetMethod("getNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			getNamespaceURI_mid42 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNamespaceURI_mid43 = clazz.GetMethod("getNamespaceURI", "(I)Ljava/lang/String;");
			getPrefix_mid44 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
		}
		/// <summary>
		/// Takes an existing Java object reference rather than creating one; the method IDs above
		/// belong to XMLStreamReader, so the passed object has to implement that interface for the
		/// calls below to be valid.
		/// </summary>
		public XMLStreamReaderJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		/// <summary>
		/// Shared by every instance and exposed through JClass so other code can refer to the same
		/// resolved Java type.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		static readonly Caffeine.Jni.JMethod getProperty_mid0;
		
		/// <summary>
		/// Java returns a plain Object, so the result is wrapped only as java.lang.Object and any
		/// more specific view is left to the caller.
		/// </summary>
		public java.lang.Object getProperty(java.lang.String arg0)
		{
			return new java.lang.Object (getProperty_mid0.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getName_mid1;
		
		public javax.xml.nameSpace.QName getName()
		{
			return new javax.xml.nameSpace.QName (getName_mid1.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod hasNext_mid2;
		
		public bool hasNext()
		{
			return hasNext_mid2.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod next_mid3;
		
		/// <summary>
		/// Advances the Java cursor and returns its int event code; after it, getEventType,
		/// getText, getName and the attribute getters describe the new event.
		/// </summary>
		public int next()
		{
			return next_mid3.CallInt(this);
		}

		static readonly Caffeine.Jni.JMethod getLocation_mid4;
		
		/// <summary>
		/// The returned Location is a LocationJNIImpl proxy around the Java object, so reading its
		/// values makes further JNI calls.
		/// </summary>
		public Location getLocation()
		{
			return new LocationJNIImpl (getLocation_mid4.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod close_mid5;
		
		/// <summary>
		/// Frees any resources associated with this Reader. This method does not close the underlying input source.
		/// </summary>
		public void close()
		{
			close_mid5.CallVoid(this);
		}

		static readonly Caffeine.Jni.JMethod getEncoding_mid6;
		
		/// <summary>
		/// Return input encoding if known or null if unknown. 
		/// </summary>
		public java.lang.String getEncoding()
		{
			return new java.lang.String (getEncoding_mid6.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod hasName_mid7;
		
		public bool hasName()
		{
			return hasName_mid7.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod getAttributeCount_mid8;
		
		public int getAttributeCount()
		{
			return getAttributeCount_mid8.CallInt(this);
		}

		static readonly Caffeine.Jni.JMethod getAttributeLocalName_mid9;
		
		/// <summary>
		/// Attribute getters take an index that in StAX runs from zero to below getAttributeCount
		/// for the current event; the index is passed to Java without any check here.
		/// </summary>
		public java.lang.String getAttributeLocalName(int arg0)
		{
			return new java.lang.String (getAttributeLocalName_mid9.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getAttributeNamespace_mid10;
		
		public java.lang.String getAttributeNamespace(int arg0)
		{
			return new java.lang.String (getAttributeNamespace_mid10.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getAttributePrefix_mid11;
		
		public java.lang.String getAttributePrefix(int arg0)
		{
			return new java.lang.String (getAttributePrefix_mid11.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getAttributeType_mid12;
		
		public java.lang.String getAttributeType(int arg0)
		{
			return new java.lang.String (getAttributeType_mid12.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getEventType_mid13;
		
		public int getEventType()
		{
			return getEventType_mid13.CallInt(this);
		}

		static readonly Caffeine.Jni.JMethod getNamespaceCount_mid14;
		
		public int getNamespaceCount()
		{
			return getNamespaceCount_mid14.CallInt(this);
		}

		static readonly Caffeine.Jni.JMethod getNamespacePrefix_mid15;
		
		/// <summary>
		/// The index is forwarded as-is; its valid range comes from getNamespaceCount on the same
		/// event.
		/// </summary>
		public java.lang.String getNamespacePrefix(int arg0)
		{
			return new java.lang.String (getNamespacePrefix_mid15.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getPIData_mid16;
		
		public java.lang.String getPIData()
		{
			return new java.lang.String (getPIData_mid16.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getPITarget_mid17;
		
		public java.lang.String getPITarget()
		{
			return new java.lang.String (getPITarget_mid17.CallObject(this));
		}


		static readonly Caffeine.Jni.JMethod getTextCharacters_mid18;
		
		/// <summary>
		/// Arguments go to Java in descriptor order: arg0 is the source offset, arg1 the caller's
		/// buffer, arg2 the start position in that buffer and arg3 the maximum length; the int
		/// count is returned straight from Java.
		/// </summary>
		public int getTextCharacters(int arg0, char[] arg1, int arg2, int arg3)
		{
			return getTextCharacters_mid18.CallInt(this, arg0, arg1, arg2, arg3);
		}

		static readonly Caffeine.Jni.JMethod getTextCharacters_mid19;
		
		/// <summary>
		/// Gets the the text associated with a CHARACTERS, SPACE or CDATA event. Text starting a "&lt;" is reported by CDATA.
		/// 
		/// If a non CHARACTERS event is encountered an exception is thrown.
		/// 
		/// </summary>
		public char[] getTextCharacters()
		{
			// The returned reference is wrapped as a JCharArray, viewed as a JArray to reach
			// Elements, and cast through object so the compiler accepts the conversion to char[]
			// whatever type Elements is declared with; getTextStart and getTextLength give this
			// event's slice of it.
			return (char[])(object)((Caffeine.Jni.JArray)new Caffeine.Jni.JCharArray(getTextCharacters_mid19.CallObject(this))).Elements;
		}

		static readonly Caffeine.Jni.JMethod getTextLength_mid20;
		
		/// <summary>
		/// Gets the length of the sequence of characters for this Text event within the text character array. 
		/// </summary>
		public int getTextLength()
		{
			return getTextLength_mid20.CallInt(this);
		}

		static readonly Caffeine.Jni.JMethod getTextStart_mid21;
		
		/// <summary>
		/// Gets the offset into the text character array where the first character (of this text event)is stored. 
		/// </summary>
		public int getTextStart()
		{
			return getTextStart_mid21.CallInt(this);
		}

		static readonly Caffeine.Jni.JMethod isStartElement_mid22;
		
		public bool isStartElement()
		{
			return isStartElement_mid22.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod getAttributeName_mid23;
		
		public javax.xml.nameSpace.QName getAttributeName(int arg0)
		{
			return new javax.xml.nameSpace.QName (getAttributeName_mid23.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getCharacterEncodingScheme_mid24;
		
		public java.lang.String getCharacterEncodingScheme()
		{
			return new java.lang.String (getCharacterEncodingScheme_mid24.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getElementText_mid25;
		
		public java.lang.String getElementText()
		{
			// In StAX this reads text up to the matching end element and leaves the cursor there,
			// so the reader's current event differs after the call.
			return new java.lang.String (getElementText_mid25.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getNamespaceContext_mid26;
		
		public javax.xml.nameSpace.NamespaceContext getNamespaceContext()
		{
			// Each call wraps the Java context in a new NamespaceContextJNIImpl proxy, whose
			// prefix and URI lookups go back through JNI.
			return new javax.xml.nameSpace.NamespaceContextJNIImpl (getNamespaceContext_mid26.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod hasText_mid27;
		
		public bool hasText()
		{
			return hasText_mid27.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isAttributeSpecified_mid28;
		
		public bool isAttributeSpecified(int arg0)
		{
			return isAttributeSpecified_mid28.CallBoolean(this, arg0);
		}

		static readonly Caffeine.Jni.JMethod isCharacters_mid29;
		
		public bool isCharacters()
		{
			return isCharacters_mid29.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isEndElement_mid30;
		
		public bool isEndElement()
		{
			return isEndElement_mid30.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isStandalone_mid31;
		
		public bool isStandalone()
		{
			return isStandalone_mid31.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod isWhiteSpace_mid32;
		
		public bool isWhiteSpace()
		{
			return isWhiteSpace_mid32.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod nextTag_mid33;
		
		/// <summary>
		/// Like next, this moves the cursor; in StAX it skips whitespace, comments and processing
		/// instructions and returns the next start or end element code.
		/// </summary>
		public int nextTag()
		{
			return nextTag_mid33.CallInt(this);
		}

		static readonly Caffeine.Jni.JMethod require_mid34;
		
		/// <summary>
		/// Checks the current event against the expected type, namespace and local name; a mismatch
		/// is reported by the Java side rather than through a return value.
		/// </summary>
		public void require(int arg0, java.lang.String arg1, java.lang.String arg2)
		{
			require_mid34.CallVoid(this, arg0, arg1, arg2);
		}

		static readonly Caffeine.Jni.JMethod standaloneSet_mid35;
		
		/// <summary>
		/// Tells whether the document declared standalone at all, which decides whether
		/// isStandalone's answer came from the document.
		/// </summary>
		public bool standaloneSet()
		{
			return standaloneSet_mid35.CallBoolean(this);
		}

		static readonly Caffeine.Jni.JMethod getVersion_mid36;
		
		public java.lang.String getVersion()
		{
			return new java.lang.String (getVersion_mid36.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getLocalName_mid37;
		
		public java.lang.String getLocalName()
		{
			return new java.lang.String (getLocalName_mid37.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getText_mid38;
		
		public java.lang.String getText()
		{
			return new java.lang.String (getText_mid38.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getAttributeValue_mid39;
		
		public java.lang.String getAttributeValue(int arg0)
		{
			return new java.lang.String (getAttributeValue_mid39.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getAttributeValue_mid40;
		
		public java.lang.String getAttributeValue(java.lang.String arg0, java.lang.String arg1)
		{
			return new java.lang.String (getAttributeValue_mid40.CallObject(this, arg0, arg1));
		}

		static readonly Caffeine.Jni.JMethod getNamespaceURI_mid41;
		
		public java.lang.String getNamespaceURI(java.lang.String arg0)
		{
			return new java.lang.String (getNamespaceURI_mid41.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getNamespaceURI_mid42;
		
		/// <summary>
		/// The no-argument form gives the namespace of the current element, while the String form
		/// above resolves a prefix in the current scope.
		/// </summary>
		public java.lang.String getNamespaceURI()
		{
			return new java.lang.String (getNamespaceURI_mid42.CallObject(this));
		}

		static readonly Caffeine.Jni.JMethod getNamespaceURI_mid43;
		
		/// <summary>
		/// The int form gives the URI of the namespace declared at that index on the current
		/// element, pairing with getNamespacePrefix for the same index.
		/// </summary>
		public java.lang.String getNamespaceURI(int arg0)
		{
			return new java.lang.String (getNamespaceURI_mid43.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getPrefix_mid44;
		
		/// <summary>
		/// Together with getLocalName and getNamespaceURI() this gives the same parts that getName
		/// returns combined as one QName.
		/// </summary>
		public java.lang.String getPrefix()
		{
			return new java.lang.String (getPrefix_mid44.CallObject(this));
		}

	}
}
