/*
 * Wraps java.util.zip.CheckedOutputStream, a filter stream that writes through to another
 * OutputStream. Construction passes the target stream and a Checksum to the Java constructor, and
 * getChecksum and the two write overrides forward to handles resolved once when the type loads.
 */
using Caffeine.Jni;

namespace java.util.zip {
	public class CheckedOutputStream : java.io.FilterOutputStream {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getChecksum_mid0;
		private static readonly JMethod write_mid1;
		private static readonly JMethod write_mid2;
		static CheckedOutputStream() {
			clazz = JClass.ForName("java/util/zip/CheckedOutputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/zip/Checksum;)V");
			getChecksum_mid0 = clazz.GetMethod("getChecksum", "()Ljava/util/zip/Checksum;");
			// Descriptor ([BII)V takes a byte array, an offset and a length and returns void; (I)V
			// below is the single-int write.
			write_mid1 = clazz.GetMethod("write", "([BII)V");
			write_mid2 = clazz.GetMethod("write", "(I)V");
		}
		public CheckedOutputStream(java.io.OutputStream arg0, Checksum arg1) : base(ctor0, arg0, arg1) {}

		protected CheckedOutputStream(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public CheckedOutputStream(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public virtual Checksum getChecksum() {
			// The returned checksum is wrapped in ChecksumJNIImpl, the interface proxy, not in any
			// concrete checksum class.
			ChecksumJNIImpl returnValue = new ChecksumJNIImpl(getChecksum_mid0.CallObject(this));
			return returnValue;
		}
		public override void write(byte[] arg0, int arg1, int arg2) {
			write_mid1.CallVoid(this, arg0, arg1, arg2);
		}
		public override void write(int arg0) {
			write_mid2.CallVoid(this, arg0);
		}
	}
}
