/*
 * Wraps a Java LSOutput, the destination description handed to a DOM serializer, and forwards its
 * encoding, byte stream, character stream and system ID as getter and setter pairs. The static
 * constructor resolves the Java interface and all eight method IDs. Getters wrap each returned
 * reference in a new C# wrapper, and setters pass their argument straight to Java, so the state
 * lives only in the Java object.
 */
using System;
using Caffeine.Jni;
using org.w3c.dom;

namespace org.w3c.dom.ls {
	public sealed class LSOutputJNIImpl : global::java.lang.Object, LSOutput {
		public LSOutputJNIImpl(JObject other) : base(other) { }

		static JMethod getEncoding_mid0;
		static JMethod getByteStream_mid1;
		static JMethod getCharacterStream_mid2;
		static JMethod getSystemId_mid3;
		static JMethod setByteStream_mid4;
		static JMethod setCharacterStream_mid5;
		static JMethod setEncoding_mid6;
		static JMethod setSystemId_mid7;
		static LSOutputJNIImpl() {
			clazz = JClass.ForName("org/w3c/dom/ls/LSOutput");
			getEncoding_mid0 = clazz.GetMethod("getEncoding", "()Ljava/lang/String;");
			getByteStream_mid1 = clazz.GetMethod("getByteStream", "()Ljava/io/OutputStream;");
			getCharacterStream_mid2 = clazz.GetMethod("getCharacterStream", "()Ljava/io/Writer;");
			getSystemId_mid3 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
			setByteStream_mid4 = clazz.GetMethod("setByteStream", "(Ljava/io/OutputStream;)V");
			setCharacterStream_mid5 = clazz.GetMethod("setCharacterStream", "(Ljava/io/Writer;)V");
			setEncoding_mid6 = clazz.GetMethod("setEncoding", "(Ljava/lang/String;)V");
			setSystemId_mid7 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");
		}

		private static readonly Caffeine.Jni.JClass clazz;
		public static JClass JClass {
			get {
				return clazz;
			}
		}

		// String getEncoding()
		public global::java.lang.String getEncoding() {
			global::java.lang.String ret = 
				new global::java.lang.String(getEncoding_mid0.CallObject(this));
			return ret;
		}

		// OutputStream getByteStream()
		public global::java.io.OutputStream getByteStream() {
			// Wrapped as OutputStreamJNIImpl regardless of the Java stream's actual class, with a
			// new wrapper on every call.
			global::java.io.OutputStreamJNIImpl ret = 
				new global::java.io.OutputStreamJNIImpl(getByteStream_mid1.CallObject(this));
			return ret;
		}

		// Writer getCharacterStream()
		public global::java.io.Writer getCharacterStream() {
			// Likewise wrapped as WriterJNIImpl, a fresh wrapper on every call.
			global::java.io.WriterJNIImpl ret = 
				new global::java.io.WriterJNIImpl(getCharacterStream_mid2.CallObject(this));
			return ret;
		}

		// String getSystemId()
		public global::java.lang.String getSystemId() {
			global::java.lang.String ret = 
				new global::java.lang.String(getSystemId_mid3.CallObject(this));
			return ret;
		}


		/// <summary>
		/// Under the DOM LS standard, a serializer uses the character stream first, then this byte
		/// stream, then the system ID. A character stream that is also set therefore takes
		/// precedence over this one.
		/// </summary>
		public void setByteStream(global::java.io.OutputStream arg0) {
			setByteStream_mid4.CallVoid(this, arg0);
		}

		public void setCharacterStream(global::java.io.Writer arg0) {
			setCharacterStream_mid5.CallVoid(this, arg0);
		}

		/// <summary>
		/// Stored on the Java object as given; the encoding name is not checked here.
		/// </summary>
		public void setEncoding(global::java.lang.String arg0) {
			setEncoding_mid6.CallVoid(this, arg0);
		}

		public void setSystemId(global::java.lang.String arg0) {
			setSystemId_mid7.CallVoid(this, arg0);
		}

	}
}
