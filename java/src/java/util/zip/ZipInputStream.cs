/*
 * Reads zip archives through java.util.zip.ZipInputStream on the JVM. The caller must call
 * getNextEntry before reading. It positions the Java stream at the start of one entry's data, and
 * after that read, skip and available act only within that entry. closeEntry, or the next
 * getNextEntry, moves past whatever data remains. The current entry and position live only in the
 * Java object, which all these wrappers share.
 */
namespace java.util.zip {

	public class ZipInputStream : global::java.util.zip.InflaterInputStream {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;
		private static readonly global::Caffeine.Jni.JMethod getNextEntry_mid0;
		private static readonly global::Caffeine.Jni.JMethod closeEntry_mid1;
		private static readonly global::Caffeine.Jni.JMethod close_mid2;
		private static readonly global::Caffeine.Jni.JMethod available_mid3;
		private static readonly global::Caffeine.Jni.JMethod read_mid4;
		private static readonly global::Caffeine.Jni.JMethod skip_mid5;
		static ZipInputStream() {
			clazz = global::Caffeine.Jni.JClass.ForName("java/util/zip/ZipInputStream");
			// With the Charset form, entry names are decoded with that charset. The
			// single-argument form uses Java's default for zip names, UTF-8.
			ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/nio/charset/Charset;)V");
			ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
			getNextEntry_mid0 = clazz.GetMethod("getNextEntry", "()Ljava/util/zip/ZipEntry;");
			closeEntry_mid1 = clazz.GetMethod("closeEntry", "()V");
			close_mid2 = clazz.GetMethod("close", "()V");
			available_mid3 = clazz.GetMethod("available", "()I");
			read_mid4 = clazz.GetMethod("read", "([BII)I");
			skip_mid5 = clazz.GetMethod("skip", "(J)J");
		}

		public ZipInputStream(global::java.io.InputStream arg0,global::java.nio.charset.Charset arg1) : base(ctor0,arg0,arg1) {}

		public ZipInputStream(global::java.io.InputStream arg0) : base(ctor1,arg0) {}

		protected ZipInputStream(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public ZipInputStream(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		/// <summary>
		/// Each call wraps the reference Java returns in a new ZipEntry, so two calls never yield
		/// the same .NET object.
		/// </summary>
		public virtual global::java.util.zip.ZipEntry getNextEntry() {
			global::java.util.zip.ZipInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = getNextEntry_mid0;
			global::java.util.zip.ZipEntry retval = new global::java.util.zip.ZipEntry(method_.CallObject(self_));
			return retval;
		}

		/// <summary>
		/// Skips the unread rest of the current entry so the next getNextEntry starts cleanly.
		/// </summary>
		public virtual void closeEntry() {
			global::java.util.zip.ZipInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = closeEntry_mid1;
			method_.CallVoid(self_);
		}

		public override void close() {
			global::java.util.zip.ZipInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = close_mid2;
			method_.CallVoid(self_);
		}

		/// <summary>
		/// Java returns 0 once the current entry's data is used up and 1 before that, not a byte
		/// count.
		/// </summary>
		public override int available() {
			global::java.util.zip.ZipInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = available_mid3;
			int retval = method_.CallInt(self_);
			return retval;
		}

		/// <summary>
		/// Returns -1 at the end of the current entry, not at the end of the archive. For example,
		/// with a 10-byte entry, read(buf, 0, 64) yields at most 10, and a later call yields -1.
		/// </summary>
		public override int read(byte[] arg0,int arg1,int arg2) {
			global::java.util.zip.ZipInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = read_mid4;
			int retval = method_.CallInt(self_,arg0,arg1,arg2);
			return retval;
		}

		public override long skip(long arg0) {
			global::java.util.zip.ZipInputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = skip_mid5;
			long retval = method_.CallLong(self_,arg0);
			return retval;
		}
	} // ZipInputStream

} // java.util.zip
