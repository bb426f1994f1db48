/*
 * Concrete wrapper for a provider object that already exists in Java. It supplies every abstract
 * member of FileSystemProvider by calling the Java method with the same name and descriptor on the
 * wrapped object, and it inherits the base type's forwarding members for the rest. Void members
 * use CallVoid and boolean members use CallBoolean. Object results are wrapped in a matching
 * JNIImpl type before they are returned.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.spi
{
	public sealed class FileSystemProviderJNIImpl : java.nio.file.spi.FileSystemProvider
	{
		/// <summary>
		/// Names the abstract Java provider class, as the base type does, so the handles come from
		/// that shared declaration rather than from a concrete provider class.
		/// </summary>
		private static readonly JClass clazz;
		/// <summary>
		/// Handles exist here only for the eighteen abstract members. The missing numbers belong to
		/// members the base type implements itself, and each number matches the base field that
		/// names the same Java member.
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
		private static readonly JMethod setAttribute_mid11;
		private static readonly JMethod readAttributes_mid13;
		private static readonly JMethod readAttributes_mid14;
		private static readonly JMethod getFileAttributeView_mid18;
		private static readonly JMethod getFileStore_mid21;
		private static readonly JMethod isSameFile_mid23;
		private static readonly JMethod newByteChannel_mid24;
		private static readonly JMethod newFileSystem_mid25;
		/// <summary>
		/// These lookups repeat the base type's lookups because its fields are private. Each
		/// descriptor must stay identical to the base one so that both types bind the same Java
		/// methods.
		/// </summary>
		static FileSystemProviderJNIImpl()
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
			newDirectoryStream_mid8 = clazz.GetMethod("newDirectoryStream", "(Ljava/nio/file/Path;Ljava/nio/file/DirectoryStream$Filter;)Ljava/nio/file/DirectoryStream;");
			move_mid9 = clazz.GetMethod("move", "(Ljava/nio/file/Path;Ljava/nio/file/Path;[Ljava/nio/file/CopyOption;)V");
			setAttribute_mid11 = clazz.GetMethod("setAttribute", "(Ljava/nio/file/Path;Ljava/lang/String;Ljava/lang/Object;[Ljava/nio/file/LinkOption;)V");
			readAttributes_mid13 = clazz.GetMethod("readAttributes", "(Ljava/nio/file/Path;Ljava/lang/String;[Ljava/nio/file/LinkOption;)Ljava/util/Map;");
			readAttributes_mid14 = clazz.GetMethod("readAttributes", "(Ljava/nio/file/Path;Ljava/lang/Class;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/BasicFileAttributes;");
			getFileAttributeView_mid18 = clazz.GetMethod("getFileAttributeView", "(Ljava/nio/file/Path;Ljava/lang/Class;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/FileAttributeView;");
			getFileStore_mid21 = clazz.GetMethod("getFileStore", "(Ljava/nio/file/Path;)Ljava/nio/file/FileStore;");
			isSameFile_mid23 = clazz.GetMethod("isSameFile", "(Ljava/nio/file/Path;Ljava/nio/file/Path;)Z");
			newByteChannel_mid24 = clazz.GetMethod("newByteChannel", "(Ljava/nio/file/Path;Ljava/util/Set;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/channels/SeekableByteChannel;");
			newFileSystem_mid25 = clazz.GetMethod("newFileSystem", "(Ljava/net/URI;Ljava/util/Map;)Ljava/nio/file/FileSystem;");
		}

		/// <summary>
		/// The only constructor takes an existing Java reference. The class has no constructor
		/// handle, so it never creates a Java provider itself.
		/// </summary>
		public FileSystemProviderJNIImpl(JObject other) : base(other) {}

		/// <summary>
		/// The AccessMode array is passed as is; its elements are wrappers such as those
		/// AccessMode.values returns.
		/// </summary>
		public override void checkAccess(java.nio.file.Path arg0, java.nio.file.AccessMode[] arg1)
		{
			checkAccess_mid0.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// The argument order is source, target, then the copy-option array, the same order move
		/// uses below.
		/// </summary>
		public override void copy(java.nio.file.Path arg0, java.nio.file.Path arg1, java.nio.file.CopyOption[] arg2)
		{
			copy_mid1.CallVoid(this, arg0, arg1, arg2);
		}

		public override void delete(java.nio.file.Path arg0)
		{
			delete_mid2.CallVoid(this, arg0);
		}

		/// <summary>
		/// The Java path resolved from the URI is wrapped in PathJNIImpl.
		/// </summary>
		public override java.nio.file.Path getPath(java.net.URI arg0)
		{
			return new java.nio.file.PathJNIImpl(
				#pragma warning disable
				getPath_mid3.CallObject(this, arg0)
				#pragma warning restore
			);
		}

		public override void createDirectory(java.nio.file.Path arg0, java.nio.file.attribute.FileAttribute[] arg1)
		{
			createDirectory_mid4.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// The result is wrapped in FileSystemJNIImpl, the same wrapper both newFileSystem
		/// overloads use.
		/// </summary>
		public override java.nio.file.FileSystem getFileSystem(java.net.URI arg0)
		{
			return new java.nio.file.FileSystemJNIImpl(
				#pragma warning disable
				getFileSystem_mid5.CallObject(this, arg0)
				#pragma warning restore
			);
		}

		/// <summary>
		/// The scheme comes back wrapped in java.lang.String, not as a .NET string.
		/// </summary>
		public override java.lang.String getScheme()
		{
			return new java.lang.String(
				#pragma warning disable
				getScheme_mid6.CallObject(this)
				#pragma warning restore
			);
		}

		/// <summary>
		/// CallBoolean returns the Java boolean directly.
		/// </summary>
		public override bool isHidden(java.nio.file.Path arg0)
		{
			return isHidden_mid7.CallBoolean(this, arg0);
		}

		/// <summary>
		/// The filter is handed to Java as is, and the returned stream is wrapped in
		/// DirectoryStreamJNIImpl.
		/// </summary>
		public override java.nio.file.DirectoryStream newDirectoryStream(java.nio.file.Path arg0, java.nio.file.DirectoryStream_Filter arg1)
		{
			return new java.nio.file.DirectoryStreamJNIImpl(
				#pragma warning disable
				newDirectoryStream_mid8.CallObject(this, arg0, arg1)
				#pragma warning restore
			);
		}

		public override void move(java.nio.file.Path arg0, java.nio.file.Path arg1, java.nio.file.CopyOption[] arg2)
		{
			move_mid9.CallVoid(this, arg0, arg1, arg2);
		}

		/// <summary>
		/// The value is passed as a java.lang.Object wrapper, so any value type must already be
		/// wrapped before the call.
		/// </summary>
		public override void setAttribute(java.nio.file.Path arg0, java.lang.String arg1, java.lang.Object arg2, java.nio.file.LinkOption[] arg3)
		{
			setAttribute_mid11.CallVoid(this, arg0, arg1, arg2, arg3);
		}

		/// <summary>
		/// Handle 13 is the one resolved by the String descriptor. The Java map comes back wrapped
		/// in MapJNIImpl.
		/// </summary>
		public override java.util.Map readAttributes(java.nio.file.Path arg0, java.lang.String arg1, java.nio.file.LinkOption[] arg2)
		{
			return new java.util.MapJNIImpl(
				#pragma warning disable
				readAttributes_mid13.CallObject(this, arg0, arg1, arg2)
				#pragma warning restore
			);
		}

		/// <summary>
		/// Handle 14 is the one resolved by the Class descriptor. The result is wrapped in
		/// BasicFileAttributesJNIImpl whatever Class is passed.
		/// </summary>
		public override java.nio.file.attribute.BasicFileAttributes readAttributes(java.nio.file.Path arg0, java.lang.Class arg1, java.nio.file.LinkOption[] arg2)
		{
			return new java.nio.file.attribute.BasicFileAttributesJNIImpl(
				#pragma warning disable
				readAttributes_mid14.CallObject(this, arg0, arg1, arg2)
				#pragma warning restore
			);
		}

		/// <summary>
		/// The result is wrapped in FileAttributeViewJNIImpl whatever Class is passed.
		/// </summary>
		public override java.nio.file.attribute.FileAttributeView getFileAttributeView(java.nio.file.Path arg0, java.lang.Class arg1, java.nio.file.LinkOption[] arg2)
		{
			return new java.nio.file.attribute.FileAttributeViewJNIImpl(
				#pragma warning disable
				getFileAttributeView_mid18.CallObject(this, arg0, arg1, arg2)
				#pragma warning restore
			);
		}

		/// <summary>
		/// The Java file store is wrapped in FileStoreJNIImpl.
		/// </summary>
		public override java.nio.file.FileStore getFileStore(java.nio.file.Path arg0)
		{
			return new java.nio.file.FileStoreJNIImpl(
				#pragma warning disable
				getFileStore_mid21.CallObject(this, arg0)
				#pragma warning restore
			);
		}

		/// <summary>
		/// Both paths go to Java in order, and the Java boolean comes back unwrapped.
		/// </summary>
		public override bool isSameFile(java.nio.file.Path arg0, java.nio.file.Path arg1)
		{
			return isSameFile_mid23.CallBoolean(this, arg0, arg1);
		}

		/// <summary>
		/// The Set and the attribute array pass through unchanged, and the channel is wrapped in
		/// SeekableByteChannelJNIImpl.
		/// </summary>
		public override java.nio.channels.SeekableByteChannel newByteChannel(java.nio.file.Path arg0, java.util.Set arg1, java.nio.file.attribute.FileAttribute[] arg2)
		{
			return new java.nio.channels.SeekableByteChannelJNIImpl(
				#pragma warning disable
				newByteChannel_mid24.CallObject(this, arg0, arg1, arg2)
				#pragma warning restore
			);
		}

		/// <summary>
		/// Uses handle 25, the URI form. The Path form is inherited from the base type, which calls
		/// handle 26.
		/// </summary>
		public override java.nio.file.FileSystem newFileSystem(java.net.URI arg0, java.util.Map arg1)
		{
			return new java.nio.file.FileSystemJNIImpl(
				#pragma warning disable
				newFileSystem_mid25.CallObject(this, arg0, arg1)
				#pragma warning restore
			);
		}
	}
}
