/*
 * Wraps the Java DeflaterInputStream, which reads from an underlying input stream and yields that
 * data compressed by a Deflater. Three public constructors each create a new Java object through a
 * constructor ID chosen by their argument list, and the JObject constructor adopts an existing
 * reference. Every stream operation forwards to a method ID resolved once from the class, so
 * reading, skipping, mark and reset behave as the Java object decides.
 */
using Caffeine.Jni;

namespace java.util.zip {
	public class DeflaterInputStream : java.io.FilterInputStream {
		private static readonly JClass clazz = JClass.ForName("java/util/zip/DeflaterInputStream");
		/// <summary>
		/// The three constructor IDs differ only in their descriptors: stream with Deflater, stream
		/// alone, and stream with Deflater and an int.
		/// </summary>
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/util/zip/Deflater;)V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
		private static readonly JConstructor ctor2 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/util/zip/Deflater;I)V");
		private static readonly JMethod close_mid0 = clazz.GetMethod("close", "()V");
		private static readonly JMethod mark_mid1 = clazz.GetMethod("mark", "(I)V");
		private static readonly JMethod reset_mid2 = clazz.GetMethod("reset", "()V");
		private static readonly JMethod available_mid3 = clazz.GetMethod("available", "()I");
		private static readonly JMethod read_mid4 = clazz.GetMethod("read", "([BII)I");
		private static readonly JMethod read_mid5 = clazz.GetMethod("read", "()I");
		private static readonly JMethod skip_mid6 = clazz.GetMethod("skip", "(J)J");
		private static readonly JMethod markSupported_mid7 = clazz.GetMethod("markSupported", "()Z");
		public DeflaterInputStream(java.io.InputStream arg0, Deflater arg1) : base(ctor0, arg0, arg1) {}
		public DeflaterInputStream(java.io.InputStream arg0) : base(ctor1, arg0) {}
		public DeflaterInputStream(java.io.InputStream arg0, Deflater arg1, int arg2) : base(ctor2, arg0, arg1, arg2) {}
		protected DeflaterInputStream(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public DeflaterInputStream(JObject other) : base(other) {}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		public override void close() {
			close_mid0.CallVoid(this);
		}
		public override void mark(int arg0) {
			mark_mid1.CallVoid(this, arg0);
		}
		public override void reset() {
			reset_mid2.CallVoid(this);
		}
		public override int available() {
			int ret = available_mid3.CallInt(this);
			return ret;
		}
		/// <summary>
		/// Forwards the array with offset and length; the result is the Java read result, which is
		/// -1 at end of stream under the Java InputStream contract.
		/// </summary>
		public override int read(byte[] arg0, int arg1, int arg2) {
			int ret = read_mid4.CallInt(this, arg0, arg1, arg2);
			return ret;
		}
		public override int read() {
			int ret = read_mid5.CallInt(this);
			return ret;
		}
		public override long skip(long arg0) {
			long ret = skip_mid6.CallLong(this, arg0);
			return ret;
		}
		public override bool markSupported() {
			bool ret = markSupported_mid7.CallBoolean(this);
			return ret;
		}
	}
}
