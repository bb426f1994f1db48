/*
 * Wraps an existing Java FileVisitor so C# code can drive its four callbacks. Each method forwards
 * its two arguments to the matching Java method, using method IDs resolved once in the static
 * constructor, and wraps the returned reference as a FileVisitResult. The path argument is typed
 * java.lang.Object because, as the descriptors show, the Java interface's erased signatures take
 * Object.
 */
using System;
using System.Reflection;

namespace java.nio.file
{
	// Generated from: java.nio.file.FileVisitor
	public sealed unsafe class FileVisitorJNIImpl : java.lang.Object, FileVisitor
	{
		static FileVisitorJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/nio/file/FileVisitor");
			// The descriptors pair a path, erased to Object, with either an IOException (for the
			// post-directory and failure callbacks) or BasicFileAttributes (for the pre-directory
			// and file callbacks).
			postVisitDirectory_mid0 = clazz.GetMethod("postVisitDirectory", "(Ljava/lang/Object;Ljava/io/IOException;)Ljava/nio/file/FileVisitResult;");
			preVisitDirectory_mid1 = clazz.GetMethod("preVisitDirectory", "(Ljava/lang/Object;Ljava/nio/file/attribute/BasicFileAttributes;)Ljava/nio/file/FileVisitResult;");
			visitFile_mid2 = clazz.GetMethod("visitFile", "(Ljava/lang/Object;Ljava/nio/file/attribute/BasicFileAttributes;)Ljava/nio/file/FileVisitResult;");
			visitFileFailed_mid3 = clazz.GetMethod("visitFileFailed", "(Ljava/lang/Object;Ljava/io/IOException;)Ljava/nio/file/FileVisitResult;");
		}

		public FileVisitorJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public java.nio.file.FileVisitResult postVisitDirectory(java.lang.Object arg0, java.io.IOException arg1)
		{
			// The result is wrapped directly in FileVisitResult, not in a JNIImpl type; the same
			// holds for the other three callbacks.
			return new FileVisitResult(postVisitDirectory_mid0.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
		}
		public java.nio.file.FileVisitResult preVisitDirectory(java.lang.Object arg0, java.nio.file.attribute.BasicFileAttributes arg1)
		{
			return new FileVisitResult(preVisitDirectory_mid1.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
		}
		public java.nio.file.FileVisitResult visitFile(java.lang.Object arg0, java.nio.file.attribute.BasicFileAttributes arg1)
		{
			return new FileVisitResult(visitFile_mid2.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
		}
		public java.nio.file.FileVisitResult visitFileFailed(java.lang.Object arg0, java.io.IOException arg1)
		{
			return new FileVisitResult(visitFileFailed_mid3.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
		}

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JMethod postVisitDirectory_mid0;
		static readonly Caffeine.Jni.JMethod preVisitDirectory_mid1;
		static readonly Caffeine.Jni.JMethod visitFile_mid2;
		static readonly Caffeine.Jni.JMethod visitFileFailed_mid3;
	}
}
