/*
 * Mirrors a Java file system provider object. The static constructor resolves the Java class and
 * one handle per Java member by name and descriptor. Abstract members are left to a subclass,
 * while the virtual members forward straight to the Java object this instance wraps. Each
 * forwarding call passes this as the target, hands its arguments through unchanged, and wraps any
 * object result in a matching wrapper type. The handle fields are static and shared by every
 * instance, so they are filled once before first use.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.spi
{
	public abstract class FileSystemProvider : java.lang.Object
	{
		private static readonly JClass clazz;
		/// <summary>
		/// Handles are numbered in declaration order. FileSystemProviderJNIImpl reuses the same
		/// numbers for the abstract members it implements, so a number names the same Java member
		/// in both files.
		/// </summary>
		private static readonly JMethod checkAccess_mid0;
		private static readonly JMethod copy_mid1;
		private static readonly JMethod delete_mid2;
		private static readonly JMethod getPath_mid3;
		private static readonly JMethod createDirectory_mid4;
		private static readonly JMethod getFileSystem_mid5;
		private static readonly JMethod getScheme_mid6;
		private static readonly JMethod isHidden_mid7;
		private static readonly JMethod newDirectoryStream_mid8;
		private static readonly JMethod move_mid9;
		private static readonly JMethod newInputStream_mid10;
		private static readonly JMethod setAttribute_mid11;
		private static readonly JMethod newOutputStream_mid12;
		/// <summary>
		/// The two readAttributes handles differ only in their second parameter. A String selects
		/// the map form and a Class selects the typed-attributes form.
		/// </summary>
		private static readonly JMethod readAttributes_mid13;
		private static readonly JMethod readAttributes_mid14;
		private static readonly JMethod newFileChannel_mid15;
		private static readonly JMethod newAsynchronousFileChannel_mid16;
		private static readonly JMethod deleteIfExists_mid17;
		private static readonly JMethod getFileAttributeView_mid18;
		private static readonly JMethod createLink_mid19;
		private static readonly JMethod createSymbolicLink_mid20;
		private static readonly JMethod getFileStore_mid21;
		private static readonly JMethod installedProviders_mid22;
		private static readonly JMethod isSameFile_mid23;
		private static readonly JMethod newByteChannel_mid24;
		private static readonly JMethod newFileSystem_mid25;
		private static readonly JMethod newFileSystem_mid26;
		private static readonly JMethod readSymbolicLink_mid27;
		/// <summary>
		/// These abstract members have no body here. FileSystemProviderJNIImpl supplies each one by
		/// calling the Java method with the identical descriptor.
		/// </summary>
		public abstract void checkAccess(java.nio.file.Path arg0, java.nio.file.AccessMode[] arg1);
		public abstract void copy(java.nio.file.Path arg0, java.nio.file.Path arg1, java.nio.file.CopyOption[] arg2);
		public abstract void delete(java.nio.file.Path arg0);
		public abstract java.nio.file.Path getPath(java.net.URI arg0);
		public abstract void createDirectory(java.nio.file.Path arg0, java.nio.file.attribute.FileAttribute[] arg1);
		public abstract java.nio.file.FileSystem getFileSystem(java.net.URI arg0);
		public abstract java.lang.String getScheme();
		public abstract bool isHidden(java.nio.file.Path arg0);
		public abstract java.nio.file.DirectoryStream newDirectoryStream(java.nio.file.Path arg0, java.nio.file.DirectoryStream_Filter arg1);
		public abstract void move(java.nio.file.Path arg0, java.nio.file.Path arg1, java.nio.file.CopyOption[] arg2);
		public abstract void setAttribute(java.nio.file.Path arg0, java.lang.String arg1, java.lang.Object arg2, java.nio.file.LinkOption[] arg3);
		public abstract java.util.Map readAttributes(java.nio.file.Path arg0, java.lang.String arg1, java.nio.file.LinkOption[] arg2);
		public abstract java.nio.file.attribute.BasicFileAttributes readAttributes(java.nio.file.Path arg0, java.lang.Class arg1, java.nio.file.LinkOption[] arg2);
		public abstract java.nio.file.attribute.FileAttributeView getFileAttributeView(java.nio.file.Path arg0, java.lang.Class arg1, java.nio.file.LinkOption[] arg2);
		public abstract java.nio.file.FileStore getFileStore(java.nio.file.Path arg0);
		public abstract bool isSameFile(java.nio.file.Path arg0, java.nio.file.Path arg1);
		public abstract java.nio.channels.SeekableByteChannel newByteChannel(java.nio.file.Path arg0, java.util.Set arg1, java.nio.file.attribute.FileAttribute[] arg2);
		/// <summary>
		/// Only the URI overload of newFileSystem is abstract. The Path overload further down is
		/// virtual and uses its own handle.
		/// </summary>
		public abstract java.nio.file.FileSystem newFileSystem(java.net.URI arg0, java.util.Map arg1);
		/// <summary>
		/// Runs once before the type is first used. A failed class or method lookup surfaces as a
		/// TypeInitializationException and leaves the type unusable.
		/// </summary>
		static FileSystemProvider()
		{
			clazz = JClass.ForName("java/nio/file/spi/FileSystemProvider");
			checkAccess_mid0 = clazz.GetMethod("checkAccess", "(Ljava/nio/file/Path;[Ljava/nio/file/AccessMode;)V");
			copy_mid1 = clazz.GetMethod("copy", "(Ljava/nio/file/Path;Ljava/nio/file/Path;[Ljava/nio/file/CopyOption;)V");
			delete_mid2 = clazz.GetMethod("delete", "(Ljava/nio/file/Path;)V");
			getPath_mid3 = clazz.GetMethod("getPath", "(Ljava/net/URI;)Ljava/nio/file/Path;");
			createDirectory_mid4 = clazz.GetMethod("createDirectory", "(Ljava/nio/file/Path;[Ljava/nio/file/attribute/FileAttribute;)V");
			getFileSystem_mid5 = clazz.GetMethod("getFileSystem", "(Ljava/net/URI;)Ljava/nio/file/FileSystem;");
			getScheme_mid6 = clazz.GetMethod("getScheme", "()Ljava/lang/String;");
			isHidden_mid7 = clazz.GetMethod("isHidden", "(Ljava/nio/file/Path;)Z");
			// The descriptor uses DirectoryStream$Filter, the JVM form of a nested type, while the
			// C# signature uses DirectoryStream_Filter.
			newDirectoryStream_mid8 = clazz.GetMethod("newDirectoryStream", "(Ljava/nio/file/Path;Ljava/nio/file/DirectoryStream$Filter;)Ljava/nio/file/DirectoryStream;");
			move_mid9 = clazz.GetMethod("move", "(Ljava/nio/file/Path;Ljava/nio/file/Path;[Ljava/nio/file/CopyOption;)V");
			newInputStream_mid10 = clazz.GetMethod("newInputStream", "(Ljava/nio/file/Path;[Ljava/nio/file/OpenOption;)Ljava/io/InputStream;");
			setAttribute_mid11 = clazz.GetMethod("setAttribute", "(Ljava/nio/file/Path;Ljava/lang/String;Ljava/lang/Object;[Ljava/nio/file/LinkOption;)V");
			newOutputStream_mid12 = clazz.GetMethod("newOutputStream", "(Ljava/nio/file/Path;[Ljava/nio/file/OpenOption;)Ljava/io/OutputStream;");
			readAttributes_mid13 = clazz.GetMethod("readAttributes", "(Ljava/nio/file/Path;Ljava/lang/String;[Ljava/nio/file/LinkOption;)Ljava/util/Map;");
			readAttributes_mid14 = clazz.GetMethod("readAttributes", "(Ljava/nio/file/Path;Ljava/lang/Class;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/BasicFileAttributes;");
			newFileChannel_mid15 = clazz.GetMethod("newFileChannel", "(Ljava/nio/file/Path;Ljava/util/Set;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/channels/FileChannel;");
			newAsynchronousFileChannel_mid16 = clazz.GetMethod("newAsynchronousFileChannel", "(Ljava/nio/file/Path;Ljava/util/Set;Ljava/util/concurrent/ExecutorService;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/channels/AsynchronousFileChannel;");
			deleteIfExists_mid17 = clazz.GetMethod("deleteIfExists", "(Ljava/nio/file/Path;)Z");
			getFileAttributeView_mid18 = clazz.GetMethod("getFileAttributeView", "(Ljava/nio/file/Path;Ljava/lang/Class;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/FileAttributeView;");
			createLink_mid19 = clazz.GetMethod("createLink", "(Ljava/nio/file/Path;Ljava/nio/file/Path;)V");
			createSymbolicLink_mid20 = clazz.GetMethod("createSymbolicLink", "(Ljava/nio/file/Path;Ljava/nio/file/Path;[Ljava/nio/file/attribute/FileAttribute;)V");
			getFileStore_mid21 = clazz.GetMethod("getFileStore", "(Ljava/nio/file/Path;)Ljava/nio/file/FileStore;");
			// installedProviders is resolved with GetStaticMethod because it is static in Java.
			// The other lookups here resolve instance methods.
			installedProviders_mid22 = clazz.GetStaticMethod("installedProviders", "()Ljava/util/List;");
			isSameFile_mid23 = clazz.GetMethod("isSameFile", "(Ljava/nio/file/Path;Ljava/nio/file/Path;)Z");
			newByteChannel_mid24 = clazz.GetMethod("newByteChannel", "(Ljava/nio/file/Path;Ljava/util/Set;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/channels/SeekableByteChannel;");
			// The two newFileSystem handles are told apart only by the first parameter type in the
			// descriptor. Handle 25 takes a URI and backs the abstract overload, while handle 26
			// takes a Path and backs the virtual one.
			newFileSystem_mid25 = clazz.GetMethod("newFileSystem", "(Ljava/net/URI;Ljava/util/Map;)Ljava/nio/file/FileSystem;");
			newFileSystem_mid26 = clazz.GetMethod("newFileSystem", "(Ljava/nio/file/Path;Ljava/util/Map;)Ljava/nio/file/FileSystem;");
			readSymbolicLink_mid27 = clazz.GetMethod("readSymbolicLink", "(Ljava/nio/file/Path;)Ljava/nio/file/Path;");
		}

		/// <summary>
		/// For subclasses that hand a Java constructor handle and its arguments on to the base
		/// type.
		/// </summary>
		protected FileSystemProvider(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/// <summary>
		/// Wraps an existing Java reference; no Java constructor is called.
		/// </summary>
		public FileSystemProvider(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		/// <summary>
		/// Calls Java newInputStream on the wrapped provider with the path and the open-option
		/// array, and wraps the returned reference in InputStreamJNIImpl. Callers see it only as
		/// the abstract InputStream.
		/// </summary>
		public virtual java.io.InputStream newInputStream(java.nio.file.Path arg0, java.nio.file.OpenOption[] arg1)
		{
			return new java.io.InputStreamJNIImpl(
				#pragma warning disable
				newInputStream_mid10.CallObject(this, arg0, arg1)
				#pragma warning restore
			);
		}

		/// <summary>
		/// Same pattern as newInputStream, with the reference wrapped in OutputStreamJNIImpl.
		/// </summary>
		public virtual java.io.OutputStream newOutputStream(java.nio.file.Path arg0, java.nio.file.OpenOption[] arg1)
		{
			return new java.io.OutputStreamJNIImpl(
				#pragma warning disable
				newOutputStream_mid12.CallObject(this, arg0, arg1)
				#pragma warning restore
			);
		}

		/// <summary>
		/// The Set and the attribute array pass through as given. The returned reference is wrapped
		/// in FileChannelJNIImpl.
		/// </summary>
		public virtual java.nio.channels.FileChannel newFileChannel(java.nio.file.Path arg0, java.util.Set arg1, java.nio.file.attribute.FileAttribute[] arg2)
		{
			return new java.nio.channels.FileChannelJNIImpl(
				#pragma warning disable
				newFileChannel_mid15.CallObject(this, arg0, arg1, arg2)
				#pragma warning restore
			);
		}

		public virtual java.nio.channels.AsynchronousFileChannel newAsynchronousFileChannel(java.nio.file.Path arg0, java.util.Set arg1, java.util.concurrent.ExecutorService arg2, java.nio.file.attribute.FileAttribute[] arg3)
		{
			return null;
		}

		/// <summary>
		/// CallBoolean hands back the Java boolean directly, so no wrapper is built.
		/// </summary>
		public virtual bool deleteIfExists(java.nio.file.Path arg0)
		{
			return deleteIfExists_mid17.CallBoolean(this, arg0);
		}

		/// <summary>
		/// Java takes the new link first and the existing file second, so swapping the arguments
		/// reverses which path is created.
		/// </summary>
		public virtual void createLink(java.nio.file.Path arg0, java.nio.file.Path arg1)
		{
			createLink_mid19.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// The argument order is the link to create, then its target, then the attribute array.
		/// </summary>
		public virtual void createSymbolicLink(java.nio.file.Path arg0, java.nio.file.Path arg1, java.nio.file.attribute.FileAttribute[] arg2)
		{
			createSymbolicLink_mid20.CallVoid(this, arg0, arg1, arg2);
		}

		/// <summary>
		/// A static call, so the target is null and the argument array is empty. The Java list
		/// comes back wrapped in ListJNIImpl.
		/// </summary>
		public static java.util.List installedProviders()
		{
			return new java.util.ListJNIImpl(
				#pragma warning disable
				installedProviders_mid22.CallObject(null, new object[0])
				#pragma warning restore
			);
		}

		/// <summary>
		/// This overload calls handle 26, resolved by the Path descriptor. Handle 25 belongs to the
		/// abstract URI overload.
		/// </summary>
		public virtual java.nio.file.FileSystem newFileSystem(java.nio.file.Path arg0, java.util.Map arg1)
		{
			return new java.nio.file.FileSystemJNIImpl(
				#pragma warning disable
				newFileSystem_mid26.CallObject(this, arg0, arg1)
				#pragma warning restore
			);
		}

		/// <summary>
		/// The returned Java path is wrapped in PathJNIImpl.
		/// </summary>
		public virtual java.nio.file.Path readSymbolicLink(java.nio.file.Path arg0)
		{
			return new java.nio.file.PathJNIImpl(
				#pragma warning disable
				readSymbolicLink_mid27.CallObject(this, arg0)
				#pragma warning restore
			);
		}
	}
}
