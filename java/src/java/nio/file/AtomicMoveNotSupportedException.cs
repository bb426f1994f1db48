/*
 * Wraps the Java exception for a move that cannot be done atomically. Its static constructor
 * resolves the class and its three-String constructor once, and the public constructor hands that
 * constructor and its arguments to the FileSystemException base.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	public class AtomicMoveNotSupportedException : java.nio.file.FileSystemException
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		static AtomicMoveNotSupportedException()
		{
			clazz = JClass.ForName("java/nio/file/AtomicMoveNotSupportedException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
		}

		/// <summary>
		/// The three strings go to Java in the order given, which Java reads as file, other file
		/// and reason. The descriptor accepts exactly three String arguments.
		/// </summary>
		public AtomicMoveNotSupportedException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) : base(ctor0, new object[]{arg0, arg1, arg2}) {}

		protected AtomicMoveNotSupportedException(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public AtomicMoveNotSupportedException(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }
	}
}
