/*
 * Wraps a Java object that implements the FileAttribute interface. Both name and value call the
 * Java method with no arguments on the wrapped object and wrap the result.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute
{
	public sealed class FileAttributeJNIImpl : java.lang.Object, java.nio.file.attribute.FileAttribute
	{
		private static readonly JClass clazz;
		private static readonly JMethod name_mid0;
		private static readonly JMethod value_mid1;
		static FileAttributeJNIImpl()
		{
			// The lookup targets the Java interface rather than a concrete class, so these handles
			// serve any implementing object.
			clazz = JClass.ForName("java/nio/file/attribute/FileAttribute");
			name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
			value_mid1 = clazz.GetMethod("value", "()Ljava/lang/Object;");
		}

		public FileAttributeJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		public java.lang.String name()
		{
			return new java.lang.String(
				#pragma warning disable
				name_mid0.CallObject(this)
				#pragma warning restore
			);
		}

		/// <summary>
		/// The result is wrapped as a plain java.lang.Object whatever its Java type, so reaching
		/// type-specific members needs a further wrapper.
		/// </summary>
		public java.lang.Object value()
		{
			return new java.lang.Object(
				#pragma warning disable
				value_mid1.CallObject(this)
				#pragma warning restore
			);
		}
	}
}
