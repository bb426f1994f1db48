/*
 * Exposes java.util.zip.InflaterInputStream, a FilterInputStream subclass that decompresses data
 * read from another Java InputStream. Construction goes through the protected base constructor
 * with a resolved Java constructor handle. The Java object is created on the JVM with the source
 * stream, an optional Inflater and an optional buffer size. Every stream method forwards through a
 * handle resolved against this class rather than the base class. read(byte[]) is not redeclared
 * here, so that overload still goes through the FilterInputStream wrapper's handle.
 */
namespace java.util.zip {

	public class InflaterInputStream : global::java.io.FilterInputStream {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;
		private static readonly global::Caffeine.Jni.JConstructor ctor2;
		private static readonly global::Caffeine.Jni.JMethod close_mid0;
		private static readonly global::Caffeine.Jni.JMethod mark_mid1;
		private static readonly global::Caffeine.Jni.JMethod reset_mid2;
		private static readonly global::Caffeine.Jni.JMethod available_mid3;
		private static readonly global::Caffeine.Jni.JMethod read_mid4;
		private static readonly global::Caffeine.Jni.JMethod read_mid5;
		private static readonly global::Caffeine.Jni.JMethod skip_mid6;
		private static readonly global::Caffeine.Jni.JMethod markSupported_mid7;
		static InflaterInputStream() {
			clazz = global::Caffeine.Jni.JClass.ForName("java/util/zip/InflaterInputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/util/zip/Inflater;)V");
			ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/util/zip/Inflater;I)V");
			ctor2 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
			close_mid0 = clazz.GetMethod("close", "()V");
			mark_mid1 = clazz.GetMethod("mark", "(I)V");
			reset_mid2 = clazz.GetMethod("reset", "()V");
			available_mid3 = clazz.GetMethod("available", "()I");
			read_mid4 = clazz.GetMethod("read", "()I");
			read_mid5 = clazz.GetMethod("read", "([BII)I");
			skip_mid6 = clazz.GetMethod("skip", "(J)J");
			markSupported_mid7 = clazz.GetMethod("markSupported", "()Z");
		}

		/// <summary>
		/// The caller supplies the Inflater, so its settings, such as whether the input carries
		/// zlib headers, decide how the bytes are decoded.
		/// </summary>
		public InflaterInputStream(global::java.io.InputStream arg0,global::java.util.zip.Inflater arg1) : base(ctor0,arg0,arg1) {}

		/// <summary>
		/// arg2 is the input buffer size. Java rejects a size of 0 or below with
		/// IllegalArgumentException.
		/// </summary>
		public InflaterInputStream(global::java.io.InputStream arg0,global::java.util.zip.Inflater arg1,int arg2) : base(ctor1,arg0,arg1,arg2) {}

		/// <summary>
		/// In this form Java supplies a default Inflater and buffer size.
		/// </summary>
		public InflaterInputStream(global::java.io.InputStream arg0) : base(ctor2,arg0) {}

		protected InflaterInputStream(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public InflaterInputStream(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		public override void close() {
			global::java.util.zip.InflaterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = close_mid0;
			method_.CallVoid(self_);
		}

		/// <summary>
		/// Java's InflaterInputStream reports false from markSupported, and its reset throws
		/// IOException. A mark set here cannot be returned to.
		/// </summary>
		public override void mark(int arg0) {
			global::java.util.zip.InflaterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = mark_mid1;
			method_.CallVoid(self_,arg0);
		}

		public override void reset() {
			global::java.util.zip.InflaterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = reset_mid2;
			method_.CallVoid(self_);
		}

		/// <summary>
		/// Java returns 0 once the end of the compressed data is reached and 1 before that, so this
		/// is not a byte count.
		/// </summary>
		public override int available() {
			global::java.util.zip.InflaterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = available_mid3;
			int retval = method_.CallInt(self_);
			return retval;
		}

		public override int read() {
			global::java.util.zip.InflaterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = read_mid4;
			int retval = method_.CallInt(self_);
			return retval;
		}

		public override int read(byte[] arg0,int arg1,int arg2) {
			global::java.util.zip.InflaterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = read_mid5;
			int retval = method_.CallInt(self_,arg0,arg1,arg2);
			return retval;
		}

		public override long skip(long arg0) {
			global::java.util.zip.InflaterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = skip_mid6;
			long retval = method_.CallLong(self_,arg0);
			return retval;
		}

		public override bool markSupported() {
			global::java.util.zip.InflaterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = markSupported_mid7;
			bool retval = method_.CallBoolean(self_);
			return retval;
		}
	} // InflaterInputStream

} // java.util.zip
