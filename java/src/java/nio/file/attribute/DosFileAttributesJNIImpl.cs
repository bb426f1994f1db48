/*
 * Implements the C# DosFileAttributes interface over a Java DosFileAttributes object. It lets C#
 * read the DOS-style flags and the basic file attributes they extend. The static constructor binds
 * one JNI handle per accessor on the Java interface. Each member calls its handle on the wrapped
 * object with no arguments, returning booleans and the size directly and wrapping FileTime and
 * file-key results in new C# wrapper objects.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute
{
	public sealed class DosFileAttributesJNIImpl : java.lang.Object, DosFileAttributes
	{
		private static readonly JClass clazz;
		
		/// <summary>
		/// The handles for the four DOS flags come first, followed by those for the inherited basic
		/// attributes.
		/// </summary>
		private static readonly JMethod isReadOnly_mid0;
		private static readonly JMethod isHidden_mid1;
		private static readonly JMethod isArchive_mid2;
		private static readonly JMethod isSystem_mid3;
		private static readonly JMethod size_mid4;
		private static readonly JMethod isDirectory_mid5;
		private static readonly JMethod isOther_mid6;
		private static readonly JMethod creationTime_mid7;
		private static readonly JMethod isSymbolicLink_mid8;
		private static readonly JMethod lastAccessTime_mid9;
		private static readonly JMethod lastModifiedTime_mid10;
		private static readonly JMethod fileKey_mid11;
		private static readonly JMethod isRegularFile_mid12;
		
		static DosFileAttributesJNIImpl()
		{
			clazz = JClass.ForName("java/nio/file/attribute/DosFileAttributes");
			
			isReadOnly_mid0 = clazz.GetMethod("isReadOnly", "()Z");
			isHidden_mid1 = clazz.GetMethod("isHidden", "()Z");
			isArchive_mid2 = clazz.GetMethod("isArchive", "()Z");
			isSystem_mid3 = clazz.GetMethod("isSystem", "()Z");
			// ()J is the JNI descriptor for a method returning a Java long, which is read back
			// with CallLong as a 64-bit C# long.
			size_mid4 = clazz.GetMethod("size", "()J");
			isDirectory_mid5 = clazz.GetMethod("isDirectory", "()Z");
			isOther_mid6 = clazz.GetMethod("isOther", "()Z");
			creationTime_mid7 = clazz.GetMethod("creationTime", "()Ljava/nio/file/attribute/FileTime;");
			isSymbolicLink_mid8 = clazz.GetMethod("isSymbolicLink", "()Z");
			lastAccessTime_mid9 = clazz.GetMethod("lastAccessTime", "()Ljava/nio/file/attribute/FileTime;");
			lastModifiedTime_mid10 = clazz.GetMethod("lastModifiedTime", "()Ljava/nio/file/attribute/FileTime;");
			fileKey_mid11 = clazz.GetMethod("fileKey", "()Ljava/lang/Object;");
			isRegularFile_mid12 = clazz.GetMethod("isRegularFile", "()Z");
		}
		
		public static JClass JClass { get { return clazz; } }
		
		public DosFileAttributesJNIImpl (JObject other) : base (other)
		{
		}
		
		public bool isReadOnly ()
		{
			return isReadOnly_mid0.CallBoolean (this, new object[0]);
		}
		
		public bool isHidden ()
		{
			return isHidden_mid1.CallBoolean (this, new object[0]);
		}
		
		public bool isArchive ()
		{
			return isArchive_mid2.CallBoolean (this, new object[0]);
		}
		
		public bool isSystem ()
		{
			return isSystem_mid3.CallBoolean (this, new object[0]);
		}
		
		/// <summary>
		/// File size in bytes as reported by Java, passed through without conversion.
		/// </summary>
		public long size ()
		{
			return size_mid4.CallLong (this, new object[0]);
		}
		
		public bool isDirectory ()
		{
			return isDirectory_mid5.CallBoolean (this, new object[0]);
		}
		
		public bool isOther ()
		{
			return isOther_mid6.CallBoolean (this, new object[0]);
		}
		
		/// <summary>
		/// Each call creates a fresh FileTime wrapper around the returned Java reference, so
		/// repeated calls give distinct C# objects.
		/// </summary>
		public FileTime creationTime ()
		{
			return new FileTime (creationTime_mid7.CallObject (this, new object[0]));
		}
		
		public bool isSymbolicLink ()
		{
			return isSymbolicLink_mid8.CallBoolean (this, new object[0]);
		}
		
		public FileTime lastAccessTime ()
		{
			return new FileTime (lastAccessTime_mid9.CallObject (this, new object[0]));
		}
		
		public FileTime lastModifiedTime ()
		{
			return new FileTime (lastModifiedTime_mid10.CallObject (this, new object[0]));
		}
		
		/// <summary>
		/// The file key is returned as a generic java.lang.Object wrapper, since its Java type
		/// depends on the file system.
		/// </summary>
		public java.lang.Object fileKey ()
		{
			return new java.lang.Object (fileKey_mid11.CallObject (this, new object[0]));
		}
		
		public bool isRegularFile ()
		{
			return isRegularFile_mid12.CallBoolean (this, new object[0]);
		}
	}
}
