using java.lang;
using Caffeine.Jni;

namespace java.nio.file
{
	/*!
	 * Proxy for java.nio.file.StandardWatchEventKinds
	 */
	public sealed class StandardWatchEventKinds : Object
	{
		/// <summary>
		/// Only the class handle is cached; this proxy declares no fields or methods, so the
		/// constant values are not reachable through it.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/nio/file/StandardWatchEventKinds");

		protected StandardWatchEventKinds(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/*! Constructs a JNI proxy from an existing java instance. */
		public StandardWatchEventKinds(JObject other) : base(other) {}

		/*! Returns a representation of the underlying Java class. */
		public static JClass JClass {
			// Static accessor to the cached class handle, shared by all instances.
			get { return clazz; }
		}

	}
}
