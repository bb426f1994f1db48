/*
 * Wraps Java's DigestOutputStream, which feeds the bytes written to it into a MessageDigest and
 * then passes them to the underlying stream. The C# constructor creates that Java object from a
 * stream and a digest. From then on, every method forwards to the Java instance through a method
 * ID resolved once in the static constructor, so the digest state lives only on the Java side.
 */
using Caffeine.Jni;
using System;

namespace java.security {
	public class DigestOutputStream : java.io.FilterOutputStream {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getMessageDigest_mid0;
		private static readonly JMethod on_mid1;
		private static readonly JMethod setMessageDigest_mid2;
		private static readonly JMethod toString_mid3;
		private static readonly JMethod write_mid4;
		private static readonly JMethod write_mid5;

		static DigestOutputStream() {
			clazz = JClass.ForName("java/security/DigestOutputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/security/MessageDigest;)V");
			getMessageDigest_mid0 = clazz.GetMethod("getMessageDigest", "()Ljava/security/MessageDigest;");
			on_mid1 = clazz.GetMethod("on", "(Z)V");
			setMessageDigest_mid2 = clazz.GetMethod("setMessageDigest", "(Ljava/security/MessageDigest;)V");
			toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			write_mid4 = clazz.GetMethod("write", "(I)V");
			write_mid5 = clazz.GetMethod("write", "([BII)V");
		}
		public DigestOutputStream(java.io.OutputStream arg0, MessageDigest arg1) : base(ctor0, arg0, arg1) {}
		protected DigestOutputStream(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public DigestOutputStream(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }

		// Method declarations
		public virtual MessageDigest getMessageDigest() {
			// The result is always typed as the JNI wrapper, whatever concrete digest class Java
			// returns, and a new wrapper is made on each call.
			var res = new MessageDigestJNIImpl(getMessageDigest_mid0.CallObject(this));
			return res;
		}
		public virtual void on(bool arg0) {
			on_mid1.CallVoid(this, arg0);
		}
		public virtual void setMessageDigest(MessageDigest arg0) {
			setMessageDigest_mid2.CallVoid(this, arg0);
		}
		public override java.lang.String toString() {
			var res = new java.lang.String(toString_mid3.CallObject(this));
			return res;
		}
		public override void write(int arg0) {
			write_mid4.CallVoid(this, arg0);
		}
		/// <summary>
		/// Matches the "([BII)V" descriptor: the array comes first, then the start offset, then the
		/// byte count.
		/// </summary>
		public override void write(byte[] arg0, int arg1, int arg2) {
			write_mid5.CallVoid(this, arg0, arg1, arg2);
		}
	}
}
