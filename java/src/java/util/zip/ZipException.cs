/*
 * Represents java.util.zip.ZipException, the IOException subtype Java raises for malformed zip
 * data. .NET code can create a new one on the JVM, with or without a message, or wrap an existing
 * Java exception reference.
 */
namespace java.util.zip {

	public class ZipException : global::java.io.IOException {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;
		static ZipException() {
			clazz = global::Caffeine.Jni.JClass.ForName("java/util/zip/ZipException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public ZipException() : base(ctor0) {}

		public ZipException(global::java.lang.String arg0) : base(ctor1,arg0) {}

		protected ZipException(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public ZipException(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}
	} // ZipException

} // java.util.zip
