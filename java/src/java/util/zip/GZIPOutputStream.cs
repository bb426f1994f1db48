/*
 * Builds and drives a JVM java.util.zip.GZIPOutputStream from .NET. Each public constructor picks
 * one of four Java constructors by argument list, with or without a buffer size and with or
 * without the sync-flush flag. It passes the target OutputStream through to the Java side. write
 * and finish forward directly to the Java object.
 */
namespace java.util.zip {

	public class GZIPOutputStream : global::java.util.zip.DeflaterOutputStream {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;
		private static readonly global::Caffeine.Jni.JConstructor ctor2;
		private static readonly global::Caffeine.Jni.JConstructor ctor3;
		private static readonly global::Caffeine.Jni.JMethod write_mid0;
		private static readonly global::Caffeine.Jni.JMethod finish_mid1;
		/// <summary>
		/// All four constructor handles are resolved together with the methods, so a wrong
		/// descriptor on any one overload makes the whole type fail to initialize.
		/// </summary>
		static GZIPOutputStream() {
			clazz = global::Caffeine.Jni.JClass.ForName("java/util/zip/GZIPOutputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;Z)V");
			ctor1 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
			ctor2 = clazz.GetConstructor("(Ljava/io/OutputStream;IZ)V");
			ctor3 = clazz.GetConstructor("(Ljava/io/OutputStream;I)V");
			write_mid0 = clazz.GetMethod("write", "([BII)V");
			finish_mid1 = clazz.GetMethod("finish", "()V");
		}

		public GZIPOutputStream(global::java.io.OutputStream arg0,bool arg1) : base(ctor0,arg0,arg1) {}

		public GZIPOutputStream(global::java.io.OutputStream arg0) : base(ctor1,arg0) {}

		/// <summary>
		/// arg1 is the buffer size and arg2 the sync-flush flag, matching the descriptor
		/// "(Ljava/io/OutputStream;IZ)V".
		/// </summary>
		public GZIPOutputStream(global::java.io.OutputStream arg0,int arg1,bool arg2) : base(ctor2,arg0,arg1,arg2) {}

		public GZIPOutputStream(global::java.io.OutputStream arg0,int arg1) : base(ctor3,arg0,arg1) {}

		protected GZIPOutputStream(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public GZIPOutputStream(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		public override void write(byte[] arg0,int arg1,int arg2) {
			global::java.util.zip.GZIPOutputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = write_mid0;
			method_.CallVoid(self_,arg0,arg1,arg2);
		}

		/// <summary>
		/// Java's finish writes the remaining compressed data and the gzip trailer without closing
		/// the underlying stream. The output is incomplete until this or close has run.
		/// </summary>
		public override void finish() {
			global::java.util.zip.GZIPOutputStream self_ = this;
			global::Caffeine.Jni.JMethod method_ = finish_mid1;
			method_.CallVoid(self_);
		}
	} // GZIPOutputStream

} // java.util.zip
