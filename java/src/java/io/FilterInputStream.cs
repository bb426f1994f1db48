/*
 * Exposes the JVM's java.io.FilterInputStream to .NET by forwarding every stream operation to the
 * Java object this wrapper holds. The static constructor looks up the Java class once and resolves
 * one method handle per operation from its name and JNI type descriptor. Each override passes this
 * instance and its arguments to the matching handle and returns the Java result unchanged. Nothing
 * is kept on the .NET side beyond those shared handles, so stream position, mark and closed state
 * all live in the Java object.
 */
namespace java.io {

	public class FilterInputStream : global::java.io.InputStream {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod close_mid0;
		private static readonly global::Caffeine.Jni.JMethod mark_mid1;
		private static readonly global::Caffeine.Jni.JMethod reset_mid2;
		private static readonly global::Caffeine.Jni.JMethod available_mid3;
		private static readonly global::Caffeine.Jni.JMethod read_mid4;
		private static readonly global::Caffeine.Jni.JMethod read_mid5;
		private static readonly global::Caffeine.Jni.JMethod read_mid6;
		private static readonly global::Caffeine.Jni.JMethod skip_mid7;
		private static readonly global::Caffeine.Jni.JMethod markSupported_mid8;
		/// <summary>
		/// The type initializer runs once, before first use. If any lookup throws, the type becomes
		/// unusable and every later access raises TypeInitializationException. Each descriptor must
		/// match the Java signature exactly: "([BII)I" is read(byte[], int, int) returning int.
		/// </summary>
		static FilterInputStream() {
			clazz = global::Caffeine.Jni.JClass.ForName("java/io/FilterInputStream");
			close_mid0 = clazz.GetMethod("close", "()V");
			mark_mid1 = clazz.GetMethod("mark", "(I)V");
			reset_mid2 = clazz.GetMethod("reset", "()V");
			available_mid3 = clazz.GetMethod("available", "()I");
			read_mid4 = clazz.GetMethod("read", "([B)I");
			read_mid5 = clazz.GetMethod("read", "([BII)I");
			read_mid6 = clazz.GetMethod("read", "()I");
			skip_mid7 = clazz.GetMethod("skip", "(J)J");
			markSupported_mid8 = clazz.GetMethod("markSupported", "()Z");
		}

		/// <summary>
		/// Subclasses use this protected path to pass their own resolved Java constructor and
		/// arguments. InflaterInputStream creates its Java object this way.
		/// </summary>
		protected FilterInputStream(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		/// <summary>
		/// Wraps an existing Java object reference instead of creating a new Java object.
		/// </summary>
		public FilterInputStream(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		public override void close() {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = close_mid0;
			method_.CallVoid(self_);
		}

		public override void mark(int arg0) {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = mark_mid1;
			method_.CallVoid(self_,arg0);
		}

		public override void reset() {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = reset_mid2;
			method_.CallVoid(self_);
		}

		public override int available() {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = available_mid3;
			int retval = method_.CallInt(self_);
			return retval;
		}

		/// <summary>
		/// Java returns the number of bytes read, or -1 at end of stream.
		/// </summary>
		public override int read(byte[] arg0) {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = read_mid4;
			int retval = method_.CallInt(self_,arg0);
			return retval;
		}

		public override int read(byte[] arg0,int arg1,int arg2) {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = read_mid5;
			int retval = method_.CallInt(self_,arg0,arg1,arg2);
			return retval;
		}

		/// <summary>
		/// Java returns the next byte as 0 to 255, or -1 at end of stream, so an int is needed to
		/// tell the two apart.
		/// </summary>
		public override int read() {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = read_mid6;
			int retval = method_.CallInt(self_);
			return retval;
		}

		/// <summary>
		/// Java returns the number of bytes actually skipped, which can be fewer than asked, for
		/// example 0 at end of stream.
		/// </summary>
		public override long skip(long arg0) {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = skip_mid7;
			long retval = method_.CallLong(self_,arg0);
			return retval;
		}

		public override bool markSupported() {
			global::java.io.FilterInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = markSupported_mid8;
			bool retval = method_.CallBoolean(self_);
			return retval;
		}
	} // FilterInputStream

} // java.io
