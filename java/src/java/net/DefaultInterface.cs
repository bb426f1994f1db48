using Caffeine.Jni;
using java.lang;

namespace java.net
{
	/// <summary>
	/// Wrapper around java.net.DefaultInterface
	/// </summary>
	internal class DefaultInterface : Object
	{
		/// <summary>
		/// Internal proxy; only the class handle is cached because no members of this type are
		/// called.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/net/DefaultInterface");

		protected DefaultInterface(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/// <summary>
		/// Constructs a JNI proxy from an existing java instance.
		/// </summary>
		/// <param name="other"></param>
		public DefaultInterface(JObject other) : base(other) {}

		/// <summary>
		/// Returns a representation of the underlying Java class.
		/// </summary>
		public static JClass JClass {
			// Static accessor to the cached class handle, shared by all instances.
			get { return clazz; }
		}

	}
}
