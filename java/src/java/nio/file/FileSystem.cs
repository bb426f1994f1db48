/*
 * Declares the C# face of the Java file-system type as an abstract class whose twelve abstract
 * methods mirror the Java ones, with a concrete subclass supplying the calls. Its static
 * constructor finds the Java class by its JNI name. It then resolves one method ID per member,
 * keyed by method name plus JNI type descriptor, and stores each in a read-only static field. Of
 * the two constructors, one creates a new Java instance through a given constructor handle and
 * arguments, and the other wraps an existing Java reference.
 */
using System;
using java.nio.file.spi;
using java.nio.file.attribute;

namespace java.nio.file
{
	// Generated from: java.nio.file.FileSystem
	public unsafe abstract class FileSystem : java.lang.Object, java.io.Closeable
	{
		static FileSystem()
		{
			// The class name uses JNI's slash-separated form; C# runs this static constructor
			// before the type is first used, so every readonly field below is set before any
			// member can read it.
			clazz = Caffeine.Jni.JClass.ForName("java/nio/file/FileSystem");
			provider_mid0 = clazz.GetMethod("provider", "()Ljava/nio/file/spi/FileSystemProvider;");
			close_mid1 = clazz.GetMethod("close", "()V");
			isReadOnly_mid2 = clazz.GetMethod("isReadOnly", "()Z");
			// The descriptor picks the overload that takes one String and a String array and
			// returns a Path; a different descriptor would name a different overload or none.
			getPath_mid3 = clazz.GetMethod("getPath", "(Ljava/lang/String;[Ljava/lang/String;)Ljava/nio/file/Path;");
			isOpen_mid4 = clazz.GetMethod("isOpen", "()Z");
			getSeparator_mid5 = clazz.GetMethod("getSeparator", "()Ljava/lang/String;");
			getFileStores_mid6 = clazz.GetMethod("getFileStores", "()Ljava/lang/Iterable;");
			getPathMatcher_mid7 = clazz.GetMethod("getPathMatcher", "(Ljava/lang/String;)Ljava/nio/file/PathMatcher;");
			getRootDirectories_mid8 = clazz.GetMethod("getRootDirectories", "()Ljava/lang/Iterable;");
			getUserPrincipalLookupService_mid9 = clazz.GetMethod("getUserPrincipalLookupService", "()Ljava/nio/file/attribute/UserPrincipalLookupService;");
			newWatchService_mid10 = clazz.GetMethod("newWatchService", "()Ljava/nio/file/WatchService;");
			supportedFileAttributeViews_mid11 = clazz.GetMethod("supportedFileAttributeViews", "()Ljava/util/Set;");
		}

		/// <summary>
		/// For subclasses that create a fresh Java object: ctr is the resolved Java constructor,
		/// and args are passed to it in order.
		/// </summary>
		protected FileSystem(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		/// <summary>
		/// Wraps a reference to an existing Java object instead of creating one.
		/// </summary>
		public FileSystem(Caffeine.Jni.JObject other) : base(other)
		{
		}

		/// <summary>
		/// Exposes the resolved Java class handle for code that needs the class itself.
		/// </summary>
		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public abstract java.nio.file.spi.FileSystemProvider provider();
		public abstract void close();
		public abstract bool isReadOnly();
		/// <summary>
		/// arg0 is the first path segment and arg1 holds any further segments, matching the
		/// descriptor's String then String-array parameters.
		/// </summary>
		public abstract Path getPath(java.lang.String arg0, java.lang.String[] arg1);
		public abstract bool isOpen();
		public abstract java.lang.String getSeparator();
		public abstract java.lang.Iterable getFileStores();
		public abstract PathMatcher getPathMatcher(java.lang.String arg0);
		public abstract java.lang.Iterable getRootDirectories();
		public abstract java.nio.file.attribute.UserPrincipalLookupService getUserPrincipalLookupService();
		public abstract WatchService newWatchService();
		public abstract java.util.Set supportedFileAttributeViews();

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JMethod provider_mid0;
		static readonly Caffeine.Jni.JMethod close_mid1;
		static readonly Caffeine.Jni.JMethod isReadOnly_mid2;
		static readonly Caffeine.Jni.JMethod getPath_mid3;
		static readonly Caffeine.Jni.JMethod isOpen_mid4;
		static readonly Caffeine.Jni.JMethod getSeparator_mid5;
		static readonly Caffeine.Jni.JMethod getFileStores_mid6;
		static readonly Caffeine.Jni.JMethod getPathMatcher_mid7;
		static readonly Caffeine.Jni.JMethod getRootDirectories_mid8;
		static readonly Caffeine.Jni.JMethod getUserPrincipalLookupService_mid9;
		static readonly Caffeine.Jni.JMethod newWatchService_mid10;
		static readonly Caffeine.Jni.JMethod supportedFileAttributeViews_mid11;
	}
}
