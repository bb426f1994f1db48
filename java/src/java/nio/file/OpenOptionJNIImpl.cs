using java.lang;
using Caffeine.Jni;

namespace java.nio.file
{
	/// <summary>
	/// Wraps any Java object that implements OpenOption when its concrete type has no proxy of its
	/// own.
	/// </summary>
	public sealed class OpenOptionJNIImpl : Object, OpenOption
	{
		/// <summary>
		/// Looks up the interface type, not a concrete option class.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/nio/file/OpenOption");

		/*! Constructs a JNI proxy from an existing java instance. */
		public OpenOptionJNIImpl(JObject other) : base(other) {}

		/*! Returns a representation of the underlying Java class. */
		public static JClass JClass {
			get { return clazz; }
		}
	}
}
