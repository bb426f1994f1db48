/*
 * Wraps Java's ClosedFileSystemException. The parameterless constructor creates a new Java
 * instance through the no-argument constructor handle, while the JObject constructor only wraps an
 * existing one.
 */
using Caffeine.Jni;

namespace java.nio.file
{
	public class ClosedFileSystemException : java.lang.IllegalStateException
	{
		private static readonly JClass clazz;
		
		private static readonly JConstructor ctor0;
		
		static ClosedFileSystemException()
		{
			clazz = JClass.ForName("java/nio/file/ClosedFileSystemException");
			
			ctor0 = clazz.GetConstructor("()V");
		}
		
		public ClosedFileSystemException () : base(ctor0, new object[] {})
		{
		}
		
		protected ClosedFileSystemException (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public static JClass JClass { get { return clazz; } }
		
		public ClosedFileSystemException (JObject other) : base (other)
		{
		}
	}
}
