/*
 * Supplies the concrete file-system wrapper. Each override of an abstract member invokes the
 * matching Java method on the wrapped object, using a method ID cached in this class's own static
 * fields. The static constructor resolves those IDs once, by the same names and JNI descriptors as
 * the base class. Calls that return objects hand the raw reference to a matching wrapper type such
 * as PathJNIImpl or IterableJNIImpl, so callers get a typed C# object. Void and boolean calls
 * return the JNI result directly.
 */
using System;
using System.Reflection;
using java.nio.file.spi;
using java.nio.file.attribute;

namespace java.nio.file
{
	// Generated from: java.nio.file.FileSystem
	public sealed unsafe class FileSystemJNIImpl : FileSystem
	{
		static FileSystemJNIImpl()
		{
			// Each lookup repeats the base class's name and descriptor, and the two sets must stay
			// in step, because every override here reads only this class's fields.
			clazz = Caffeine.Jni.JClass.ForName("java/nio/file/FileSystem");
			provider_mid0 = clazz.GetMethod("provider", "()Ljava/nio/file/spi/FileSystemProvider;");
			close_mid1 = clazz.GetMethod("close", "()V");
			isReadOnly_mid2 = clazz.GetMethod("isReadOnly", "()Z");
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
		/// Only wraps an existing Java reference; no constructor here creates a Java object, since
		/// the Java FileSystem type is abstract.
		/// </summary>
		public FileSystemJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public override java.nio.file.spi.FileSystemProvider provider()
		{
			// The cast passes this wrapper as the receiver of the Java call, and the returned
			// reference is wrapped in FileSystemProviderJNIImpl to give a typed object.
			return new java.nio.file.spi.FileSystemProviderJNIImpl(provider_mid0.CallObject((Caffeine.Jni.JObject)this));
		}
		public override void close()
		{
			close_mid1.CallVoid((Caffeine.Jni.JObject)this);
		}
		/// <summary>
		/// CallBoolean already yields the JNI boolean as a C# bool.
		/// </summary>
		public override bool isReadOnly()
		{
			return isReadOnly_mid2.CallBoolean((Caffeine.Jni.JObject)this);
		}
		public override Path getPath(java.lang.String arg0, java.lang.String[] arg1)
		{
			// Both arguments pass through unchanged in descriptor order: arg0 first, then the arg1
			// array.
			return new PathJNIImpl(getPath_mid3.CallObject((Caffeine.Jni.JObject)this, arg0, arg1));
		}
		public override bool isOpen()
		{
			return isOpen_mid4.CallBoolean((Caffeine.Jni.JObject)this);
		}
		public override java.lang.String getSeparator()
		{
			// The separator comes back as a Java string reference and is wrapped with new
			// java.lang.String rather than a JNIImpl type.
			return new java.lang.String(getSeparator_mid5.CallObject((Caffeine.Jni.JObject)this));
		}
		public override java.lang.Iterable getFileStores()
		{
			// getFileStores and getRootDirectories both return Java Iterable references and share
			// the IterableJNIImpl wrapper; the element type is not tracked.
			return new java.lang.IterableJNIImpl(getFileStores_mid6.CallObject((Caffeine.Jni.JObject)this));
		}
		public override PathMatcher getPathMatcher(java.lang.String arg0)
		{
			return new PathMatcherJNIImpl(getPathMatcher_mid7.CallObject((Caffeine.Jni.JObject)this, arg0));
		}
		public override java.lang.Iterable getRootDirectories()
		{
			return new java.lang.IterableJNIImpl(getRootDirectories_mid8.CallObject((Caffeine.Jni.JObject)this));
		}
		public override java.nio.file.attribute.UserPrincipalLookupService getUserPrincipalLookupService()
		{
			return new java.nio.file.attribute.UserPrincipalLookupServiceJNIImpl(getUserPrincipalLookupService_mid9.CallObject((Caffeine.Jni.JObject)this));
		}
		public override WatchService newWatchService()
		{
			return new WatchServiceJNIImpl(newWatchService_mid10.CallObject((Caffeine.Jni.JObject)this));
		}
		public override java.util.Set supportedFileAttributeViews()
		{
			// The set is returned as SetJNIImpl, and its elements stay untyped Java references.
			return new java.util.SetJNIImpl(supportedFileAttributeViews_mid11.CallObject((Caffeine.Jni.JObject)this));
		}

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
