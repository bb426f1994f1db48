/*
 * Exposes Java classes and interfaces to C# as proxy types whose members forward each call into
 * the JVM through JNI. Each type's static constructor resolves its Java class once by
 * slash-separated internal name and caches a constructor or method handle per member, keyed by a
 * JNI type descriptor. Each instance method then invokes its cached handle with the current proxy
 * as receiver. Primitive results come back unchanged, while object results are wrapped in a new C#
 * proxy, using a JNIImpl class where the Java type is an interface. The JNIImpl types and the
 * constructors that take a JObject only adopt existing Java references and never create Java
 * objects.
 */
namespace javax.xml.stream.util
{

	/// <summary>
	/// Proxy for the Java stream-reader delegate class: it extends the java.lang.Object proxy and
	/// implements the XMLStreamReader interface, so it can be passed wherever a reader is expected
	/// while every member runs on the Java side.
	/// </summary>
	public class StreamReaderDelegate : java.lang.Object, global::javax.xml.stream.XMLStreamReader, global::javax.xml.stream.XMLStreamConstants
	{
		/// <summary>
		/// The new modifier hides the base class's handle, so lookups here and the JClass property
		/// refer to the delegate class rather than to java.lang.Object.
		/// </summary>
		private static readonly new Caffeine.Jni.JClass clazz;
		/// <summary>
		/// Handle for the Java constructor with no parameters, descriptor ()V.
		/// </summary>
		private static readonly Caffeine.Jni.JConstructor ctor0;
		/// <summary>
		/// Handle for the Java constructor taking one XMLStreamReader, used by the wrapping
		/// constructor below.
		/// </summary>
		private static readonly Caffeine.Jni.JConstructor ctor1;
		/// <summary>
		/// Method handles, one per Java method; the numeric suffix keeps same-named overloads
		/// apart, such as the two getTextCharacters, two getAttributeValue and three
		/// getNamespaceURI handles, which differ only by descriptor.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getProperty_mid0;
		private static readonly Caffeine.Jni.JMethod getName_mid1;
		private static readonly Caffeine.Jni.JMethod hasNext_mid2;
		private static readonly Caffeine.Jni.JMethod next_mid3;
		private static readonly Caffeine.Jni.JMethod getLocation_mid4;
		private static readonly Caffeine.Jni.JMethod getParent_mid5;
		private static readonly Caffeine.Jni.JMethod close_mid6;
		private static readonly Caffeine.Jni.JMethod setParent_mid7;
		private static readonly Caffeine.Jni.JMethod getEncoding_mid8;
		private static readonly Caffeine.Jni.JMethod hasName_mid9;
		private static readonly Caffeine.Jni.JMethod getAttributeCount_mid10;
		private static readonly Caffeine.Jni.JMethod getAttributeLocalName_mid11;
		private static readonly Caffeine.Jni.JMethod getAttributeNamespace_mid12;
		private static readonly Caffeine.Jni.JMethod getAttributePrefix_mid13;
		private static readonly Caffeine.Jni.JMethod getAttributeType_mid14;
		private static readonly Caffeine.Jni.JMethod getEventType_mid15;
		private static readonly Caffeine.Jni.JMethod getNamespaceCount_mid16;
		private static readonly Caffeine.Jni.JMethod getNamespacePrefix_mid17;
		private static readonly Caffeine.Jni.JMethod getPIData_mid18;
		private static readonly Caffeine.Jni.JMethod getPITarget_mid19;
		private static readonly Caffeine.Jni.JMethod getTextCharacters_mid20;
		private static readonly Caffeine.Jni.JMethod getTextCharacters_mid21;
		private static readonly Caffeine.Jni.JMethod getTextLength_mid22;
		private static readonly Caffeine.Jni.JMethod getTextStart_mid23;
		private static readonly Caffeine.Jni.JMethod isStartElement_mid24;
		private static readonly Caffeine.Jni.JMethod getAttributeName_mid25;
		private static readonly Caffeine.Jni.JMethod getCharacterEncodingScheme_mid26;
		private static readonly Caffeine.Jni.JMethod getElementText_mid27;
		private static readonly Caffeine.Jni.JMethod getNamespaceContext_mid28;
		private static readonly Caffeine.Jni.JMethod hasText_mid29;
		private static readonly Caffeine.Jni.JMethod isAttributeSpecified_mid30;
		private static readonly Caffeine.Jni.JMethod isCharacters_mid31;
		private static readonly Caffeine.Jni.JMethod isEndElement_mid32;
		private static readonly Caffeine.Jni.JMethod isStandalone_mid33;
		private static readonly Caffeine.Jni.JMethod isWhiteSpace_mid34;
		private static readonly Caffeine.Jni.JMethod nextTag_mid35;
		private static readonly Caffeine.Jni.JMethod require_mid36;
		private static readonly Caffeine.Jni.JMethod standaloneSet_mid37;
		private static readonly Caffeine.Jni.JMethod getVersion_mid38;
		private static readonly Caffeine.Jni.JMethod getLocalName_mid39;
		private static readonly Caffeine.Jni.JMethod getText_mid40;
		private static readonly Caffeine.Jni.JMethod getAttributeValue_mid41;
		private static readonly Caffeine.Jni.JMethod getAttributeValue_mid42;
		private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid43;
		private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid44;
		private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid45;
		private static readonly Caffeine.Jni.JMethod getPrefix_mid46;

		/// <summary>
		/// Runs once, before any member of the class is used, so every handle is resolved before a
		/// wrapper method reads it.
		/// </summary>
		static StreamReaderDelegate()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/util/StreamReaderDelegate");
			Caffeine.Jni.JClass self = clazz;
			// Constructor descriptors always end in V; the parameter list is what tells the two
			// constructors apart.
			ctor0 = self.GetConstructor("()V");
			ctor1 = self.GetConstructor("(Ljavax/xml/stream/XMLStreamReader;)V");
			getProperty_mid0 = self.GetMethod("getProperty", "(" + "Ljava/lang/String;" + ")" + "Ljava/lang/Object;");
			getName_mid1 = self.GetMethod("getName", "(" + ")" + "Ljavax/xml/namespace/QName;");
			hasNext_mid2 = self.GetMethod("hasNext", "(" + ")" + "Z");
			next_mid3 = self.GetMethod("next", "(" + ")" + "I");
			getLocation_mid4 = self.GetMethod("getLocation", "(" + ")" + "Ljavax/xml/stream/Location;");
			getParent_mid5 = self.GetMethod("getParent", "(" + ")" + "Ljavax/xml/stream/XMLStreamReader;");
			close_mid6 = self.GetMethod("close", "(" + ")" + "V");
			setParent_mid7 = self.GetMethod("setParent", "(" + "Ljavax/xml/stream/XMLStreamReader;" + ")" + "V");
			getEncoding_mid8 = self.GetMethod("getEncoding", "(" + ")" + "Ljava/lang/String;");
			hasName_mid9 = self.GetMethod("hasName", "(" + ")" + "Z");
			getAttributeCount_mid10 = self.GetMethod("getAttributeCount", "(" + ")" + "I");
			getAttributeLocalName_mid11 = self.GetMethod("getAttributeLocalName", "(" + "I" + ")" + "Ljava/lang/String;");
			getAttributeNamespace_mid12 = self.GetMethod("getAttributeNamespace", "(" + "I" + ")" + "Ljava/lang/String;");
			getAttributePrefix_mid13 = self.GetMethod("getAttributePrefix", "(" + "I" + ")" + "Ljava/lang/String;");
			getAttributeType_mid14 = self.GetMethod("getAttributeType", "(" + "I" + ")" + "Ljava/lang/String;");
			getEventType_mid15 = self.GetMethod("getEventType", "(" + ")" + "I");
			getNamespaceCount_mid16 = self.GetMethod("getNamespaceCount", "(" + ")" + "I");
			getNamespacePrefix_mid17 = self.GetMethod("getNamespacePrefix", "(" + "I" + ")" + "Ljava/lang/String;");
			getPIData_mid18 = self.GetMethod("getPIData", "(" + ")" + "Ljava/lang/String;");
			getPITarget_mid19 = self.GetMethod("getPITarget", "(" + ")" + "Ljava/lang/String;");
			// The two getTextCharacters overloads share a name, so only the descriptors separate
			// them: this one takes int, char array, int and int and returns an int, the next takes
			// nothing and returns a char array.
			getTextCharacters_mid20 = self.GetMethod("getTextCharacters", "(" + "I" + "[C" + "I" + "I" + ")" + "I");
			getTextCharacters_mid21 = self.GetMethod("getTextCharacters", "(" + ")" + "[C");
			getTextLength_mid22 = self.GetMethod("getTextLength", "(" + ")" + "I");
			getTextStart_mid23 = self.GetMethod("getTextStart", "(" + ")" + "I");
			isStartElement_mid24 = self.GetMethod("isStartElement", "(" + ")" + "Z");
			getAttributeName_mid25 = self.GetMethod("getAttributeName", "(" + "I" + ")" + "Ljavax/xml/namespace/QName;");
			getCharacterEncodingScheme_mid26 = self.GetMethod("getCharacterEncodingScheme", "(" + ")" + "Ljava/lang/String;");
			getElementText_mid27 = self.GetMethod("getElementText", "(" + ")" + "Ljava/lang/String;");
			getNamespaceContext_mid28 = self.GetMethod("getNamespaceContext", "(" + ")" + "Ljavax/xml/namespace/NamespaceContext;");
			hasText_mid29 = self.GetMethod("hasText", "(" + ")" + "Z");
			isAttributeSpecified_mid30 = self.GetMethod("isAttributeSpecified", "(" + "I" + ")" + "Z");
			isCharacters_mid31 = self.GetMethod("isCharacters", "(" + ")" + "Z");
			isEndElement_mid32 = self.GetMethod("isEndElement", "(" + ")" + "Z");
			isStandalone_mid33 = self.GetMethod("isStandalone", "(" + ")" + "Z");
			isWhiteSpace_mid34 = self.GetMethod("isWhiteSpace", "(" + ")" + "Z");
			nextTag_mid35 = self.GetMethod("nextTag", "(" + ")" + "I");
			// Takes an int event code and two Strings and returns nothing; require forwards its
			// three arguments in this order.
			require_mid36 = self.GetMethod("require", "(" + "I" + "Ljava/lang/String;" + "Ljava/lang/String;" + ")" + "V");
			standaloneSet_mid37 = self.GetMethod("standaloneSet", "(" + ")" + "Z");
			getVersion_mid38 = self.GetMethod("getVersion", "(" + ")" + "Ljava/lang/String;");
			getLocalName_mid39 = self.GetMethod("getLocalName", "(" + ")" + "Ljava/lang/String;");
			getText_mid40 = self.GetMethod("getText", "(" + ")" + "Ljava/lang/String;");
			// This getAttributeValue handle takes two Strings; the one after it takes an int
			// index, and the C# overloads below each call their own handle.
			getAttributeValue_mid41 = self.GetMethod("getAttributeValue", "(" + "Ljava/lang/String;" + "Ljava/lang/String;" + ")" + "Ljava/lang/String;");
			getAttributeValue_mid42 = self.GetMethod("getAttributeValue", "(" + "I" + ")" + "Ljava/lang/String;");
			// Three getNamespaceURI overloads are resolved: one taking an int index, one taking
			// nothing and one taking a String prefix.
			getNamespaceURI_mid43 = self.GetMethod("getNamespaceURI", "(" + "I" + ")" + "Ljava/lang/String;");
			getNamespaceURI_mid44 = self.GetMethod("getNamespaceURI", "(" + ")" + "Ljava/lang/String;");
			getNamespaceURI_mid45 = self.GetMethod("getNamespaceURI", "(" + "Ljava/lang/String;" + ")" + "Ljava/lang/String;");
			getPrefix_mid46 = self.GetMethod("getPrefix", "(" + ")" + "Ljava/lang/String;");
		}

		/// <summary>
		/// Creates a new Java object through the no-argument constructor by handing the cached
		/// handle to the base constructor.
		/// </summary>
		public StreamReaderDelegate() : base(ctor0)
		{
		}

		/// <summary>
		/// Creates a new Java object around the given reader, passing it as the single argument
		/// that the ctor1 descriptor expects.
		/// </summary>
		public StreamReaderDelegate(global::javax.xml.stream.XMLStreamReader arg0) : base(ctor1, arg0)
		{
		}

		/// <summary>
		/// Lets a subclass proxy pass its own constructor handle and arguments, which the base
		/// class invokes to create the Java object.
		/// </summary>
		protected StreamReaderDelegate(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		/// <summary>
		/// Adopts an existing Java object instead of creating one; no Java constructor runs.
		/// </summary>
		public StreamReaderDelegate(Caffeine.Jni.JObject other) : base(other)
		{
		}

		/// <summary>
		/// Exposes this type's class handle; new hides the base class's property of the same name.
		/// </summary>
		public static new Caffeine.Jni.JClass JClass => clazz;

		public virtual global::java.lang.Object getProperty(global::java.lang.String arg0)
		{
			// Calls the Java method with this proxy as receiver and the key as argument, then
			// wraps the returned reference in a fresh Object proxy, so every call yields a new
			// wrapper.
			global::java.lang.Object __ret = new global::java.lang.Object(getProperty_mid0.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::javax.xml.nameSpace.QName getName()
		{
			// The returned QName reference is wrapped in a new QName proxy.
			global::javax.xml.nameSpace.QName __ret = new global::javax.xml.nameSpace.QName(getName_mid1.CallObject(this));
			return __ret;
		}

		public virtual bool hasNext()
		{
			// Boolean results come back from CallBoolean as a C# bool with no wrapping.
			bool __ret = hasNext_mid2.CallBoolean(this);
			return __ret;
		}

		public virtual int next()
		{
			// The int that the Java method returns is handed back unchanged.
			int __ret = next_mid3.CallInt(this);
			return __ret;
		}

		public virtual global::javax.xml.stream.Location getLocation()
		{
			// Location is an interface, so the returned reference is wrapped in its
			// LocationJNIImpl proxy rather than in the interface type.
			global::javax.xml.stream.Location __ret = new global::javax.xml.stream.LocationJNIImpl(getLocation_mid4.CallObject(this));
			return __ret;
		}

		public virtual global::javax.xml.stream.XMLStreamReader getParent()
		{
			// XMLStreamReader is an interface, so the returned reader is wrapped in an
			// XMLStreamReaderJNIImpl proxy, a new one each call.
			global::javax.xml.stream.XMLStreamReader __ret = new global::javax.xml.stream.XMLStreamReaderJNIImpl(getParent_mid5.CallObject(this));
			return __ret;
		}

		public virtual void close()
		{
			// Void call with no arguments; nothing is returned.
			close_mid6.CallVoid(this);
		}

		public virtual void setParent(global::javax.xml.stream.XMLStreamReader arg0)
		{
			// The reader argument is passed as given to match the one-parameter descriptor.
			setParent_mid7.CallVoid(this, arg0);
		}

		public virtual global::java.lang.String getEncoding()
		{
			// The returned string reference is wrapped in a new java.lang.String proxy rather than
			// converted to a C# string.
			global::java.lang.String __ret = new global::java.lang.String(getEncoding_mid8.CallObject(this));
			return __ret;
		}

		public virtual bool hasName()
		{
			bool __ret = hasName_mid9.CallBoolean(this);
			return __ret;
		}

		public virtual int getAttributeCount()
		{
			int __ret = getAttributeCount_mid10.CallInt(this);
			return __ret;
		}

		public virtual global::java.lang.String getAttributeLocalName(int arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(getAttributeLocalName_mid11.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::java.lang.String getAttributeNamespace(int arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(getAttributeNamespace_mid12.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::java.lang.String getAttributePrefix(int arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(getAttributePrefix_mid13.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::java.lang.String getAttributeType(int arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(getAttributeType_mid14.CallObject(this, arg0));
			return __ret;
		}

		public virtual int getEventType()
		{
			// The event type comes back as the raw int the Java method returns.
			int __ret = getEventType_mid15.CallInt(this);
			return __ret;
		}

		public virtual int getNamespaceCount()
		{
			int __ret = getNamespaceCount_mid16.CallInt(this);
			return __ret;
		}

		public virtual global::java.lang.String getNamespacePrefix(int arg0)
		{
			// The index selects which namespace entry the Java method reads.
			global::java.lang.String __ret = new global::java.lang.String(getNamespacePrefix_mid17.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::java.lang.String getPIData()
		{
			global::java.lang.String __ret = new global::java.lang.String(getPIData_mid18.CallObject(this));
			return __ret;
		}

		public virtual global::java.lang.String getPITarget()
		{
			global::java.lang.String __ret = new global::java.lang.String(getPITarget_mid19.CallObject(this));
			return __ret;
		}

		public virtual int getTextCharacters(int arg0, char[] arg1, int arg2, int arg3)
		{
			// All four arguments are passed in descriptor order, int, char array, int, int, and
			// the call's int result is returned.
			int __ret = getTextCharacters_mid20.CallInt(this, arg0, arg1, arg2, arg3);
			return __ret;
		}

		public virtual char[] getTextCharacters()
		{
			// The returned Java char array is wrapped in a JCharArray, and its Elements are cast
			// to a C# char array.
			char[] __ret = (char[])new Caffeine.Jni.JCharArray(getTextCharacters_mid21.CallObject(this)).Elements;
			return __ret;
		}

		public virtual int getTextLength()
		{
			int __ret = getTextLength_mid22.CallInt(this);
			return __ret;
		}

		public virtual int getTextStart()
		{
			int __ret = getTextStart_mid23.CallInt(this);
			return __ret;
		}

		public virtual bool isStartElement()
		{
			bool __ret = isStartElement_mid24.CallBoolean(this);
			return __ret;
		}

		public virtual global::javax.xml.nameSpace.QName getAttributeName(int arg0)
		{
			// The attribute index is forwarded, and the result is wrapped in a new QName proxy.
			global::javax.xml.nameSpace.QName __ret = new global::javax.xml.nameSpace.QName(getAttributeName_mid25.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::java.lang.String getCharacterEncodingScheme()
		{
			global::java.lang.String __ret = new global::java.lang.String(getCharacterEncodingScheme_mid26.CallObject(this));
			return __ret;
		}

		public virtual global::java.lang.String getElementText()
		{
			global::java.lang.String __ret = new global::java.lang.String(getElementText_mid27.CallObject(this));
			return __ret;
		}

		public virtual global::javax.xml.nameSpace.NamespaceContext getNamespaceContext()
		{
			// NamespaceContext is an interface, so the result is wrapped in the
			// NamespaceContextJNIImpl proxy.
			global::javax.xml.nameSpace.NamespaceContext __ret = new global::javax.xml.nameSpace.NamespaceContextJNIImpl(getNamespaceContext_mid28.CallObject(this));
			return __ret;
		}

		public virtual bool hasText()
		{
			bool __ret = hasText_mid29.CallBoolean(this);
			return __ret;
		}

		public virtual bool isAttributeSpecified(int arg0)
		{
			// The index is forwarded and the boolean result returned directly.
			bool __ret = isAttributeSpecified_mid30.CallBoolean(this, arg0);
			return __ret;
		}

		public virtual bool isCharacters()
		{
			bool __ret = isCharacters_mid31.CallBoolean(this);
			return __ret;
		}

		public virtual bool isEndElement()
		{
			bool __ret = isEndElement_mid32.CallBoolean(this);
			return __ret;
		}

		public virtual bool isStandalone()
		{
			bool __ret = isStandalone_mid33.CallBoolean(this);
			return __ret;
		}

		public virtual bool isWhiteSpace()
		{
			bool __ret = isWhiteSpace_mid34.CallBoolean(this);
			return __ret;
		}

		public virtual int nextTag()
		{
			// The int that the Java method returns is handed back unchanged.
			int __ret = nextTag_mid35.CallInt(this);
			return __ret;
		}

		public virtual void require(int arg0, global::java.lang.String arg1, global::java.lang.String arg2)
		{
			// Forwards the event code and both strings in the order the descriptor lists them;
			// nothing is returned.
			require_mid36.CallVoid(this, arg0, arg1, arg2);
		}

		public virtual bool standaloneSet()
		{
			bool __ret = standaloneSet_mid37.CallBoolean(this);
			return __ret;
		}

		public virtual global::java.lang.String getVersion()
		{
			global::java.lang.String __ret = new global::java.lang.String(getVersion_mid38.CallObject(this));
			return __ret;
		}

		public virtual global::java.lang.String getLocalName()
		{
			global::java.lang.String __ret = new global::java.lang.String(getLocalName_mid39.CallObject(this));
			return __ret;
		}

		public virtual global::java.lang.String getText()
		{
			global::java.lang.String __ret = new global::java.lang.String(getText_mid40.CallObject(this));
			return __ret;
		}

		public virtual global::java.lang.String getAttributeValue(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			// Uses the two-String handle, so C# overload resolution chooses which Java overload
			// runs.
			global::java.lang.String __ret = new global::java.lang.String(getAttributeValue_mid41.CallObject(this, arg0, arg1));
			return __ret;
		}

		public virtual global::java.lang.String getAttributeValue(int arg0)
		{
			// Uses the int-index handle of getAttributeValue.
			global::java.lang.String __ret = new global::java.lang.String(getAttributeValue_mid42.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::java.lang.String getNamespaceURI(int arg0)
		{
			// Uses the int-index handle of getNamespaceURI.
			global::java.lang.String __ret = new global::java.lang.String(getNamespaceURI_mid43.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::java.lang.String getNamespaceURI()
		{
			// Uses the no-argument handle of getNamespaceURI.
			global::java.lang.String __ret = new global::java.lang.String(getNamespaceURI_mid44.CallObject(this));
			return __ret;
		}

		public virtual global::java.lang.String getNamespaceURI(global::java.lang.String arg0)
		{
			// Uses the String-argument handle of getNamespaceURI.
			global::java.lang.String __ret = new global::java.lang.String(getNamespaceURI_mid45.CallObject(this, arg0));
			return __ret;
		}

		public virtual global::java.lang.String getPrefix()
		{
			// The result is wrapped in a new java.lang.String proxy.
			global::java.lang.String __ret = new global::java.lang.String(getPrefix_mid46.CallObject(this));
			return __ret;
		}
	}
}

namespace javax.xml.stream.events
{
	/// <summary>
	/// Sealed proxy for Java objects implementing the Attribute event interface; it offers only the
	/// constructor that adopts an existing reference.
	/// </summary>
	public sealed class AttributeJNIImpl : java.lang.Object, global::javax.xml.stream.events.Attribute, global::javax.xml.stream.events.XMLEvent, global::javax.xml.stream.XMLStreamConstants
	{
		private static readonly new Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod getName_mid0;
		private static readonly Caffeine.Jni.JMethod getValue_mid1;
		private static readonly Caffeine.Jni.JMethod getDTDType_mid2;
		private static readonly Caffeine.Jni.JMethod isSpecified_mid3;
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

		static AttributeJNIImpl()
		{
			// Every handle is looked up against the interface name, so the getLocation handle and
			// the event-query handles after it are all found through this class name.
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/events/Attribute");
			Caffeine.Jni.JClass self = clazz;
			getName_mid0 = self.GetMethod("getName", "(" + ")" + "Ljavax/xml/namespace/QName;");
			getValue_mid1 = self.GetMethod("getValue", "(" + ")" + "Ljava/lang/String;");
			getDTDType_mid2 = self.GetMethod("getDTDType", "(" + ")" + "Ljava/lang/String;");
			isSpecified_mid3 = self.GetMethod("isSpecified", "(" + ")" + "Z");
			getLocation_mid4 = self.GetMethod("getLocation", "(" + ")" + "Ljavax/xml/stream/Location;");
			getEventType_mid5 = self.GetMethod("getEventType", "(" + ")" + "I");
			isStartElement_mid6 = self.GetMethod("isStartElement", "(" + ")" + "Z");
			isCharacters_mid7 = self.GetMethod("isCharacters", "(" + ")" + "Z");
			isEndElement_mid8 = self.GetMethod("isEndElement", "(" + ")" + "Z");
			isAttribute_mid9 = self.GetMethod("isAttribute", "(" + ")" + "Z");
			asCharacters_mid10 = self.GetMethod("asCharacters", "(" + ")" + "Ljavax/xml/stream/events/Characters;");
			asEndElement_mid11 = self.GetMethod("asEndElement", "(" + ")" + "Ljavax/xml/stream/events/EndElement;");
			asStartElement_mid12 = self.GetMethod("asStartElement", "(" + ")" + "Ljavax/xml/stream/events/StartElement;");
			getSchemaType_mid13 = self.GetMethod("getSchemaType", "(" + ")" + "Ljavax/xml/namespace/QName;");
			isEndDocument_mid14 = self.GetMethod("isEndDocument", "(" + ")" + "Z");
			isEntityReference_mid15 = self.GetMethod("isEntityReference", "(" + ")" + "Z");
			isProcessingInstruction_mid16 = self.GetMethod("isProcessingInstruction", "(" + ")" + "Z");
			isStartDocument_mid17 = self.GetMethod("isStartDocument", "(" + ")" + "Z");
			// Takes a Writer and returns nothing.
			writeAsEncodedUnicode_mid18 = self.GetMethod("writeAsEncodedUnicode", "(" + "Ljava/io/Writer;" + ")" + "V");
			isNamespace_mid19 = self.GetMethod("isNamespace", "(" + ")" + "Z");
		}

		/// <summary>
		/// Adopts a Java reference already known to implement Attribute; no Java object is created.
		/// </summary>
		public AttributeJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static new Caffeine.Jni.JClass JClass => clazz;

		public global::javax.xml.nameSpace.QName getName()
		{
			// The result is wrapped in a new QName proxy on every call.
			global::javax.xml.nameSpace.QName __ret = new global::javax.xml.nameSpace.QName(getName_mid0.CallObject(this));
			return __ret;
		}

		public global::java.lang.String getValue()
		{
			global::java.lang.String __ret = new global::java.lang.String(getValue_mid1.CallObject(this));
			return __ret;
		}

		public global::java.lang.String getDTDType()
		{
			global::java.lang.String __ret = new global::java.lang.String(getDTDType_mid2.CallObject(this));
			return __ret;
		}

		public bool isSpecified()
		{
			bool __ret = isSpecified_mid3.CallBoolean(this);
			return __ret;
		}

		public global::javax.xml.stream.Location getLocation()
		{
			// The returned location is wrapped in LocationJNIImpl because Location is an
			// interface.
			global::javax.xml.stream.Location __ret = new global::javax.xml.stream.LocationJNIImpl(getLocation_mid4.CallObject(this));
			return __ret;
		}

		public int getEventType()
		{
			int __ret = getEventType_mid5.CallInt(this);
			return __ret;
		}

		public bool isStartElement()
		{
			bool __ret = isStartElement_mid6.CallBoolean(this);
			return __ret;
		}

		public bool isCharacters()
		{
			bool __ret = isCharacters_mid7.CallBoolean(this);
			return __ret;
		}

		public bool isEndElement()
		{
			bool __ret = isEndElement_mid8.CallBoolean(this);
			return __ret;
		}

		public bool isAttribute()
		{
			bool __ret = isAttribute_mid9.CallBoolean(this);
			return __ret;
		}

		public global::javax.xml.stream.events.Characters asCharacters()
		{
			// The result is wrapped in CharactersJNIImpl, the proxy used for the Characters
			// interface.
			global::javax.xml.stream.events.Characters __ret = new global::javax.xml.stream.events.CharactersJNIImpl(asCharacters_mid10.CallObject(this));
			return __ret;
		}

		public global::javax.xml.stream.events.EndElement asEndElement()
		{
			// The result is wrapped in EndElementJNIImpl, the proxy used for the EndElement
			// interface.
			global::javax.xml.stream.events.EndElement __ret = new global::javax.xml.stream.events.EndElementJNIImpl(asEndElement_mid11.CallObject(this));
			return __ret;
		}

		public global::javax.xml.stream.events.StartElement asStartElement()
		{
			// The result is wrapped in StartElementJNIImpl, the proxy used for the StartElement
			// interface.
			global::javax.xml.stream.events.StartElement __ret = new global::javax.xml.stream.events.StartElementJNIImpl(asStartElement_mid12.CallObject(this));
			return __ret;
		}

		public global::javax.xml.nameSpace.QName getSchemaType()
		{
			// The schema type comes back as a QName reference and is wrapped in a new QName proxy.
			global::javax.xml.nameSpace.QName __ret = new global::javax.xml.nameSpace.QName(getSchemaType_mid13.CallObject(this));
			return __ret;
		}

		public bool isEndDocument()
		{
			bool __ret = isEndDocument_mid14.CallBoolean(this);
			return __ret;
		}

		public bool isEntityReference()
		{
			bool __ret = isEntityReference_mid15.CallBoolean(this);
			return __ret;
		}

		public bool isProcessingInstruction()
		{
			bool __ret = isProcessingInstruction_mid16.CallBoolean(this);
			return __ret;
		}

		public bool isStartDocument()
		{
			bool __ret = isStartDocument_mid17.CallBoolean(this);
			return __ret;
		}

		public void writeAsEncodedUnicode(global::java.io.Writer arg0)
		{
			// The Writer proxy is passed as the only argument, matching the descriptor.
			writeAsEncodedUnicode_mid18.CallVoid(this, arg0);
		}

		public bool isNamespace()
		{
			bool __ret = isNamespace_mid19.CallBoolean(this);
			return __ret;
		}
	}
}

namespace javax.transaction
{

	/// <summary>
	/// Exception proxy extending the RemoteException proxy; it adds constructors and its own class
	/// handle but no methods.
	/// </summary>
	public class TransactionRolledbackException : java.rmi.RemoteException
	{
		/// <summary>
		/// Hides the inherited handle so this type refers to the rolled-back exception class.
		/// </summary>
		private static readonly new Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0;
		private static readonly Caffeine.Jni.JConstructor ctor1;

		static TransactionRolledbackException()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/transaction/TransactionRolledbackException");
			Caffeine.Jni.JClass self = clazz;
			// One Java constructor takes no arguments and the other takes a String.
			ctor0 = self.GetConstructor("()V");
			ctor1 = self.GetConstructor("(Ljava/lang/String;)V");
		}

		/// <summary>
		/// Create an instance of TransactionRolledbackException
		/// </summary>
		public TransactionRolledbackException() : base(ctor0)
		{
		}

		/// <summary>
		/// Create an instance of TransactionRolledbackException
		/// </summary>
		public TransactionRolledbackException(global::java.lang.String arg0) : base(ctor1, arg0)
		{
		}

		/// <summary>
		/// Lets a subclass proxy supply its own constructor handle and arguments.
		/// </summary>
		protected TransactionRolledbackException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		/// <summary>
		/// Adopts an existing Java exception object without running a Java constructor.
		/// </summary>
		public TransactionRolledbackException(Caffeine.Jni.JObject other) : base(other)
		{
		}

		/// <summary>
		/// Returns this type's class handle, hiding the inherited property.
		/// </summary>
		public static new Caffeine.Jni.JClass JClass => clazz;
	}
}

namespace javax.tools
{
	/// <summary>
	/// Sealed proxy wrapping an existing Java object that implements the OptionChecker interface.
	/// </summary>
	public sealed class OptionCheckerJNIImpl : java.lang.Object, global::javax.tools.OptionChecker
	{
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod isSupportedOption_mid0;

		static OptionCheckerJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/tools/OptionChecker");
			Caffeine.Jni.JClass self = clazz;
			// The descriptor takes a String and returns an int, which is why isSupportedOption
			// returns int rather than bool.
			isSupportedOption_mid0 = self.GetMethod("isSupportedOption", "(" + "Ljava/lang/String;" + ")" + "I");
		}

		/// <summary>
		/// Adopts an existing Java reference; no Java object is created.
		/// </summary>
		public OptionCheckerJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static new Caffeine.Jni.JClass JClass => clazz;

		public int isSupportedOption(global::java.lang.String arg0)
		{
			// The option name is forwarded, and the Java int result is returned unchanged.
			int __ret = isSupportedOption_mid0.CallInt(this, arg0);
			return __ret;
		}
	}
}

namespace javax.tools
{
	/// <summary>
	/// Sealed proxy wrapping an existing Java object that implements the DiagnosticListener
	/// interface.
	/// </summary>
	public sealed class DiagnosticListenerJNIImpl : java.lang.Object, global::javax.tools.DiagnosticListener
	{
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod report_mid0;

		static DiagnosticListenerJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/tools/DiagnosticListener");
			Caffeine.Jni.JClass self = clazz;
			// Takes one Diagnostic and returns nothing.
			report_mid0 = self.GetMethod("report", "(" + "Ljavax/tools/Diagnostic;" + ")" + "V");
		}

		/// <summary>
		/// Adopts an existing Java reference; no Java object is created.
		/// </summary>
		public DiagnosticListenerJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static new Caffeine.Jni.JClass JClass => clazz;

		public void report(global::javax.tools.Diagnostic arg0)
		{
			// Passes the diagnostic proxy to the Java listener; nothing is returned.
			report_mid0.CallVoid(this, arg0);
		}
	}
}
