/*
 * Wraps a Java javax.xml.stream.events.Comment object so C# code can use it through the Comment
 * interface. Method handles are looked up once, in static fields, by name and JNI descriptor. Each
 * public method calls the matching Java method on the wrapped object. For object results, it wraps
 * the returned reference in the C# type for that result, such as LocationJNIImpl,
 * CharactersJNIImpl or QName. The class declares no instance fields of its own.
 */
using Caffeine;
using Caffeine.Jni;
using System;
using System.Runtime.CompilerServices;

namespace javax.xml.stream.events
{
	public sealed class CommentJNIImpl : java.lang.Object, Comment
	{
		/// <summary>
		/// The lookup targets the Comment interface, not a concrete class, so the handles below
		/// name interface methods and can be called on any Java object implementing it.
		/// </summary>
		static readonly JClass clazz = JClass.ForName( "javax/xml/stream/events/Comment" );

		/// <summary>
		/// Each descriptor must match the Java signature exactly. The part in parentheses lists the
		/// arguments and the rest is the return type; for example, ()Z returns a boolean and
		/// (Ljava/io/Writer;)V takes a Writer and returns nothing.
		/// </summary>
		static readonly JMethod getText_mid0 = clazz.GetMethod( "getText", "()Ljava/lang/String;" );
		static readonly JMethod getLocation_mid1 = clazz.GetMethod( "getLocation", "()Ljavax/xml/stream/Location;" );
		static readonly JMethod getEventType_mid2 = clazz.GetMethod( "getEventType", "()I" );
		static readonly JMethod isStartElement_mid3 = clazz.GetMethod( "isStartElement", "()Z" );
		static readonly JMethod isCharacters_mid4 = clazz.GetMethod( "isCharacters", "()Z" );
		static readonly JMethod isEndElement_mid5 = clazz.GetMethod( "isEndElement", "()Z" );
		static readonly JMethod isAttribute_mid6 = clazz.GetMethod( "isAttribute", "()Z" );
		static readonly JMethod asCharacters_mid7 = clazz.GetMethod( "asCharacters", "()Ljavax/xml/stream/events/Characters;" );
		static readonly JMethod asEndElement_mid8 = clazz.GetMethod( "asEndElement", "()Ljavax/xml/stream/events/EndElement;" );
		static readonly JMethod asStartElement_mid9 = clazz.GetMethod( "asStartElement", "()Ljavax/xml/stream/events/StartElement;" );
		static readonly JMethod getSchemaType_mid10 = clazz.GetMethod( "getSchemaType", "()Ljavax/xml/namespace/QName;" );
		static readonly JMethod isEndDocument_mid11 = clazz.GetMethod( "isEndDocument", "()Z" );
		static readonly JMethod isEntityReference_mid12 = clazz.GetMethod( "isEntityReference", "()Z" );
		static readonly JMethod isProcessingInstruction_mid13 = clazz.GetMethod( "isProcessingInstruction", "()Z" );
		static readonly JMethod isStartDocument_mid14 = clazz.GetMethod( "isStartDocument", "()Z" );
		static readonly JMethod writeAsEncodedUnicode_mid15 = clazz.GetMethod( "writeAsEncodedUnicode", "(Ljava/io/Writer;)V" );
		static readonly JMethod isNamespace_mid16 = clazz.GetMethod( "isNamespace", "()Z" );

		/// <summary>
		/// This is the only constructor. It takes an existing Java object reference, since there is
		/// no constructor handle for an interface.
		/// </summary>
		public CommentJNIImpl( JObject other ) : base( other ) { }

		public static JClass JClass { get { return clazz; } }

		public java.lang.String getText()
		{
			// The raw reference from Java is wrapped in the C# java.lang.String proxy before it is
			// returned.
			java.lang.String ret = new java.lang.String( getText_mid0.CallObject( this ) );

			return ret;
		}

		public Location getLocation()
		{
			// The result is declared as the Location interface but built as its JNI wrapper class
			// around the returned reference.
			LocationJNIImpl ret = new LocationJNIImpl( getLocation_mid1.CallObject( this ) );

			return ret;
		}

		public int getEventType()
		{
			int ret = getEventType_mid2.CallInt( this );

			return ret;
		}

		public bool isStartElement()
		{
			bool ret = isStartElement_mid3.CallBoolean( this );

			return ret;
		}

		public bool isCharacters()
		{
			bool ret = isCharacters_mid4.CallBoolean( this );

			return ret;
		}

		public bool isEndElement()
		{
			bool ret = isEndElement_mid5.CallBoolean( this );

			return ret;
		}

		public bool isAttribute()
		{
			bool ret = isAttribute_mid6.CallBoolean( this );

			return ret;
		}

		/// <summary>
		/// asCharacters and the other as-methods wrap whatever reference Java returns without
		/// checking the event kind here. The is-methods can be used to check the kind first.
		/// </summary>
		public Characters asCharacters()
		{
			CharactersJNIImpl ret = new CharactersJNIImpl( asCharacters_mid7.CallObject( this ) );

			return ret;
		}

		public EndElement asEndElement()
		{
			EndElementJNIImpl ret = new EndElementJNIImpl( asEndElement_mid8.CallObject( this ) );

			return ret;
		}

		public StartElement asStartElement()
		{
			StartElementJNIImpl ret = new StartElementJNIImpl( asStartElement_mid9.CallObject( this ) );

			return ret;
		}

		/// <summary>
		/// QName is constructed directly from the returned reference, unlike the interface results,
		/// which go through their JNIImpl wrappers.
		/// </summary>
		public javax.xml.nameSpace.QName getSchemaType()
		{
			javax.xml.nameSpace.QName ret = new javax.xml.nameSpace.QName( getSchemaType_mid10.CallObject( this ) );

			return ret;
		}

		public bool isEndDocument()
		{
			bool ret = isEndDocument_mid11.CallBoolean( this );

			return ret;
		}

		public bool isEntityReference()
		{
			bool ret = isEntityReference_mid12.CallBoolean( this );

			return ret;
		}

		public bool isProcessingInstruction()
		{
			bool ret = isProcessingInstruction_mid13.CallBoolean( this );

			return ret;
		}

		public bool isStartDocument()
		{
			bool ret = isStartDocument_mid14.CallBoolean( this );

			return ret;
		}

		/// <summary>
		/// Passes the Writer as the sole call argument. Any output is produced by the Java method,
		/// and nothing is returned.
		/// </summary>
		public void writeAsEncodedUnicode( java.io.Writer arg0 )
		{
			writeAsEncodedUnicode_mid15.CallVoid( this, arg0 );
		}

		public bool isNamespace()
		{
			bool ret = isNamespace_mid16.CallBoolean( this );

			return ret;
		}
	}
}
