/*
 * Binds the Java FileTreeWalker class and resolves none of its methods, so an instance here only
 * carries a Java reference.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	internal class FileTreeWalker : java.lang.Object
	{
		private static readonly JClass clazz;
		static FileTreeWalker()
		{
			clazz = JClass.ForName("java/nio/file/FileTreeWalker");
		}

		protected FileTreeWalker(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public FileTreeWalker(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }
	}
}
