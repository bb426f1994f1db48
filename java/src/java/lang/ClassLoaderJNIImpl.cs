/*
 * Concrete, sealed wrapper that lets an existing Java ClassLoader reference be used through the C#
 * ClassLoader type; it adds no adapter methods.
 */
using Caffeine.Jni;

namespace java.lang
{
	public sealed class ClassLoaderJNIImpl : ClassLoader
	{
		#region Class and constructor

		private static readonly JClass clazz;

		static ClassLoaderJNIImpl ()
		{
			clazz = JClass.ForName("java/lang/ClassLoader");
		}

		public ClassLoaderJNIImpl (JObject other) : base (other) { }

		#endregion

		#region Properties

		#endregion

		#region Java to C# adapters


		#endregion

	}
}
