/*
 * Wraps a Java CheckedInputStream, so that bytes read through it also update a Java Checksum. The
 * static constructor caches the class, its single constructor and four method handles, and each
 * member forwards to one of them.
 */
namespace java.util.zip
{
	public class CheckedInputStream : java.io.FilterInputStream
	{
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0;
		private static readonly Caffeine.Jni.JMethod getChecksum_mid0, read_mid1, read_mid2, skip_mid3;

		static CheckedInputStream() {
			clazz = Caffeine.Jni.JClass.ForName("java/util/zip/CheckedInputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/util/zip/Checksum;)V");
			getChecksum_mid0 = clazz.GetMethod("getChecksum", "()Ljava/util/zip/Checksum;");
			read_mid1 = clazz.GetMethod("read", "([BII)I");
			read_mid2 = clazz.GetMethod("read", "()I");
			skip_mid3 = clazz.GetMethod("skip", "(J)J");
		}

		/// <summary>
		/// Reads and skips made through this object update arg1, so getChecksum reflects all bytes
		/// consumed so far.
		/// </summary>
		public CheckedInputStream(java.io.InputStream arg0, Checksum arg1) : base(ctor0, arg0, arg1) {}

		protected CheckedInputStream(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public CheckedInputStream(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

		public virtual Checksum getChecksum()
		{
			return new ChecksumJNIImpl(getChecksum_mid0.CallObject(this));
		}

		public override int read(byte[] arg0, int arg1, int arg2)
		{
			return read_mid1.CallInt(this, arg0, arg1, arg2);
		}

		public override int read()
		{
			return read_mid2.CallInt(this);
		}

		public override long skip(long arg0)
		{
			return skip_mid3.CallLong(this, arg0);
		}
	}
}
