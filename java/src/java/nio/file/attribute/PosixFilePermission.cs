/*
 * Exposes the Java PosixFilePermission enum through its two static lookups, values and valueOf,
 * each resolved once as a static method ID.
 */
using System;

namespace java.nio.file.attribute
{
	// Generated from: java.nio.file.attribute.PosixFilePermission
	public unsafe sealed class PosixFilePermission : java.lang.Enum
	{
		static PosixFilePermission()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/PosixFilePermission");
			values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/attribute/PosixFilePermission;");
			valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/attribute/PosixFilePermission;");
		}

		protected PosixFilePermission(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public PosixFilePermission(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public static PosixFilePermission[] values()
		{
			// This is a static call, so the receiver passed is null; the returned Java array
			// reference is wrapped as a JObjectArray before its Elements are taken.
			var arr = new Caffeine.Jni.JObjectArray(values_mid0.CallObject((Caffeine.Jni.JObject)null));
			return (PosixFilePermission[])(object)((Caffeine.Jni.JArray)arr).Elements;
		}
		public static PosixFilePermission valueOf(java.lang.String arg0)
		{
			// arg0 is passed as the constant's name, and the result becomes a new wrapper, so two
			// calls with the same name give two distinct C# objects.
			return new PosixFilePermission(valueOf_mid1.CallObject((Caffeine.Jni.JObject)null, arg0));
		}

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JMethod values_mid0;
		static readonly Caffeine.Jni.JMethod valueOf_mid1;
	}
}
