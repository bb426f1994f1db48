/*
 * Wraps the Java exception thrown when iterating a directory hits an I/O error, creating it over
 * JNI from an IOException proxy. getCause forwards to Java and returns the cause as a general
 * Throwable proxy.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.util;

namespace java.nio.file
{
	/*!
	 * Proxy for java.nio.file.DirectoryIteratorException
	 */
	public sealed class DirectoryIteratorException : ConcurrentModificationException
	{
		private static readonly JClass clazz = JClass.ForName("java/nio/file/DirectoryIteratorException");
		/// <summary>
		/// The descriptor accepts only an IOException, so only that type can be passed as the
		/// cause.
		/// </summary>
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/io/IOException;)V");
		private static readonly JMethod getCause_mid0 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
		private static readonly JMethod getCause_mid1 = clazz.GetMethod("getCause", "()Ljava/io/IOException;");

		public DirectoryIteratorException(IOException arg0) : base(ctor0, arg0) {}

		protected DirectoryIteratorException(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/*! Constructs a JNI proxy from an existing java instance. */
		public DirectoryIteratorException(JObject other) : base(other) {}

		/*! Returns a representation of the underlying Java class. */
		public static JClass JClass {
			get { return clazz; }
		}

		/// <summary>
		/// The cause comes back as a Throwable proxy rather than an IOException.
		/// </summary>
		public override Throwable getCause() {
			var result = new Throwable(getCause_mid0.CallObject(this));
			return result;
		}

	}
}
