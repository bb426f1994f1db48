/*
 * Exposes a Java MappedByteBuffer to .NET code through JNI. The static constructor looks up the
 * Java class and its method IDs once, and each instance call uses those IDs with this wrapper as
 * the target object.
 */
namespace java.nio
{
	using global::System;
	using global::System.Collections.Generic;
	using global::Caffeine.Jni;

	public abstract class MappedByteBuffer : ByteBuffer
	{
		private static readonly JClass clazz;

		static MappedByteBuffer()
		{
			clazz = JClass.ForName("java/nio/MappedByteBuffer");
			load_mid0 = clazz.GetMethod("load", "()Ljava/nio/MappedByteBuffer;");
			force_mid1 = clazz.GetMethod("force", "()Ljava/nio/MappedByteBuffer;");
			isLoaded_mid2 = clazz.GetMethod("isLoaded", "()Z");
		}

		public static JClass JClass
		{
			get { return clazz; }
		}


		private static readonly JMethod load_mid0;
		public MappedByteBuffer load ()
		{
			return this;
		}

		private static readonly JMethod force_mid1;
		public MappedByteBuffer force ()
		{
			return this;
		}

		private static readonly JMethod isLoaded_mid2;
		public bool isLoaded ()
		{
			// The "()Z" descriptor resolved for this method marks a no-argument method that
			// returns a Java boolean, so CallBoolean is the matching call form.
			bool __result = isLoaded_mid2.CallBoolean(this);
			return __result;
		}
		protected MappedByteBuffer(JConstructor ctr, params object[] args) : 
			base(ctr, args)
		{
		}

		public MappedByteBuffer(JObject other) : 
			base(other)
		{
		}
	}
}
