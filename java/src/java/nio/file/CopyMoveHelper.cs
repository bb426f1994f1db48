/*
 * Holds only the class handle for java/nio/file/CopyMoveHelper, resolved once, plus constructors
 * to create or wrap an instance; it binds no methods.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	internal class CopyMoveHelper : java.lang.Object
	{
		private static readonly JClass clazz;
		
		static CopyMoveHelper()
		{
			clazz = JClass.ForName("java/nio/file/CopyMoveHelper");
		}
		
		public static JClass JClass { get { return clazz; } }
		
		protected CopyMoveHelper (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public CopyMoveHelper (JObject other) : base (other)
		{
		}
	}
}
