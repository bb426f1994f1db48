/*
 * Wraps the Java exception ReadOnlyFileSystemException for C# code, resolving the Java class and
 * its no-argument constructor once in the static constructor.
 */
namespace java.nio.file
{
	// Generated from: java.nio.file.ReadOnlyFileSystemException
	public unsafe class ReadOnlyFileSystemException : java.lang.UnsupportedOperationException
	{
		static ReadOnlyFileSystemException()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/nio/file/ReadOnlyFileSystemException");
			ctor0 = clazz.GetConstructor("()V");
		}

		/// <summary>
		/// Creates a new Java instance through the resolved no-argument constructor.
		/// </summary>
		public ReadOnlyFileSystemException() : base(ctor0)
		{
		}

		protected ReadOnlyFileSystemException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public ReadOnlyFileSystemException(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JConstructor ctor0;
	}
}
