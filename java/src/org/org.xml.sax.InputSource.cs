/*
 * Wraps Java's SAX InputSource through JNI. C# code can build one from a Reader, an InputStream, a
 * String or nothing, then get or set its byte stream, character stream, encoding, public ID and
 * system ID. The static constructor resolves the class, four constructors and ten methods once.
 * Each member forwards to its ID on the Java object. No values are cached on the C# side, so every
 * getter goes back to Java.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace org {
namespace xml {
namespace sax {
public class InputSource : java.lang.Object {
	private static readonly JClass clazz;
	private static readonly JConstructor ctor0;
	private static readonly JConstructor ctor1;
	private static readonly JConstructor ctor2;
	private static readonly JConstructor ctor3;
	private static readonly JMethod getEncoding_mid0;
	private static readonly JMethod getByteStream_mid1;
	private static readonly JMethod getCharacterStream_mid2;
	private static readonly JMethod getPublicId_mid3;
	private static readonly JMethod getSystemId_mid4;
	private static readonly JMethod setByteStream_mid5;
	private static readonly JMethod setCharacterStream_mid6;
	private static readonly JMethod setEncoding_mid7;
	private static readonly JMethod setPublicId_mid8;
	private static readonly JMethod setSystemId_mid9;
	/// <summary>
	/// The descriptors pick overloads by parameter type. For example, "(Ljava/io/Reader;)V" is the
	/// Reader constructor, so each one-argument C# constructor reaches a different Java
	/// constructor.
	/// </summary>
	static InputSource() {
		clazz = JClass.ForName ("org/xml/sax/InputSource");
		ctor0 = clazz.GetConstructor ("(Ljava/io/Reader;)V");
		ctor1 = clazz.GetConstructor ("(Ljava/io/InputStream;)V");
		ctor2 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		ctor3 = clazz.GetConstructor ("()V");
		getEncoding_mid0 = clazz.GetMethod ("getEncoding", "()Ljava/lang/String;");
		getByteStream_mid1 = clazz.GetMethod ("getByteStream", "()Ljava/io/InputStream;");
		getCharacterStream_mid2 = clazz.GetMethod ("getCharacterStream", "()Ljava/io/Reader;");
		getPublicId_mid3 = clazz.GetMethod ("getPublicId", "()Ljava/lang/String;");
		getSystemId_mid4 = clazz.GetMethod ("getSystemId", "()Ljava/lang/String;");
		setByteStream_mid5 = clazz.GetMethod ("setByteStream", "(Ljava/io/InputStream;)V");
		setCharacterStream_mid6 = clazz.GetMethod ("setCharacterStream", "(Ljava/io/Reader;)V");
		setEncoding_mid7 = clazz.GetMethod ("setEncoding", "(Ljava/lang/String;)V");
		setPublicId_mid8 = clazz.GetMethod ("setPublicId", "(Ljava/lang/String;)V");
		setSystemId_mid9 = clazz.GetMethod ("setSystemId", "(Ljava/lang/String;)V");
	}

	public InputSource (java.io.Reader arg0) : base (ctor0, new object[]{ arg0 }) {}

	public InputSource (java.io.InputStream arg0) : base (ctor1, new object[]{ arg0 }) {}

	public InputSource (java.lang.String arg0) : base (ctor2, new object[]{ arg0 }) {}

	/// <summary>
	/// Passes an empty argument array to match the "()V" descriptor.
	/// </summary>
	public InputSource () : base (ctor3, new object[]{ }) {}

	/// <summary>
	/// Lets a subclass supply its own constructor ID and arguments.
	/// </summary>
	protected InputSource (JConstructor ctr, params object[] args) : base (ctr, args) {}

	/// <summary>
	/// Wraps an existing JObject rather than passing a constructor ID.
	/// </summary>
	public InputSource (JObject other) : base (other) {}

	public static JClass JClass {
		get {
			return clazz;
		}
	}

	public virtual java.lang.String getEncoding () {
		// Each call builds a new java.lang.String wrapper around the returned object, so two calls
		// give two distinct C# instances.
		java.lang.String result = new java.lang.String (getEncoding_mid0.CallObject (this));
		return (result);
	}
	public virtual java.io.InputStream getByteStream () {
		// The declared type is InputStream, but the result is a new InputStreamJNIImpl on every
		// call. It is not the C# object given to setByteStream, so reference comparison with that
		// object will not match.
		java.io.InputStreamJNIImpl result = new java.io.InputStreamJNIImpl (getByteStream_mid1.CallObject (this));
		return (result);
	}
	public virtual java.io.Reader getCharacterStream () {
		// The same holds here: the result is a fresh ReaderJNIImpl, not the C# Reader passed to
		// setCharacterStream.
		java.io.ReaderJNIImpl result = new java.io.ReaderJNIImpl (getCharacterStream_mid2.CallObject (this));
		return (result);
	}
	public virtual java.lang.String getPublicId () {
		java.lang.String result = new java.lang.String (getPublicId_mid3.CallObject (this));
		return (result);
	}
	public virtual java.lang.String getSystemId () {
		java.lang.String result = new java.lang.String (getSystemId_mid4.CallObject (this));
		return (result);
	}
	/// <summary>
	/// Passes the C# wrapper to CallVoid unchanged; the C# side keeps no copy, so only the Java
	/// object holds the stream.
	/// </summary>
	public virtual void setByteStream (java.io.InputStream arg0) {
		setByteStream_mid5.CallVoid (this, arg0);
	}

	public virtual void setCharacterStream (java.io.Reader arg0) {
		setCharacterStream_mid6.CallVoid (this, arg0);
	}

	public virtual void setEncoding (java.lang.String arg0) {
		setEncoding_mid7.CallVoid (this, arg0);
	}

	public virtual void setPublicId (java.lang.String arg0) {
		setPublicId_mid8.CallVoid (this, arg0);
	}

	public virtual void setSystemId (java.lang.String arg0) {
		setSystemId_mid9.CallVoid (this, arg0);
	}

}}}} // org.xml.sax.InputSource
