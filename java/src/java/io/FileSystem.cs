/*
 * Exposes a Java file-system abstraction to C# through JNI. The static constructor resolves the
 * Java class and a handle for each of its methods once, by name and type descriptor, before the
 * type is first used. The instance operations are abstract here, so callers get a concrete object
 * through getFileSystem, which calls the Java static factory and wraps the reference it returns.
 * The protected constructor serves subclasses that create a new Java object, while the JObject
 * constructor adopts a reference that already exists.
 */
using System;

using Caffeine.Jni;

namespace java.io
{
	public abstract class FileSystem : java.lang.Object
	{
		#region Class and constructor

		/// <summary>
		/// Handle to the Java class, set once in the static constructor and read by every method
		/// lookup below and by the JClass property.
		/// </summary>
		private static readonly JClass clazz;


		/// <summary>
		/// Cached method handles, one per Java method; the numeric suffix gives each a distinct
		/// name, which the two resolve overloads need.
		/// </summary>
		private static readonly JMethod hashCode_mid0;
		private static readonly JMethod getLength_mid1;
		private static readonly JMethod compare_mid2;
		private static readonly JMethod isAbsolute_mid3;
		private static readonly JMethod setReadOnly_mid4;
		private static readonly JMethod checkAccess_mid5;
		private static readonly JMethod list_mid6;
		private static readonly JMethod resolve_mid7;
		private static readonly JMethod resolve_mid8;
		private static readonly JMethod normalize_mid9;
		private static readonly JMethod canonicalize_mid10;
		private static readonly JMethod delete_mid11;
		private static readonly JMethod createDirectory_mid12;
		private static readonly JMethod createFileExclusively_mid13;
		private static readonly JMethod fromURIPath_mid14;
		private static readonly JMethod getBooleanAttributes_mid15;
		private static readonly JMethod getDefaultParent_mid16;
		private static readonly JMethod getFileSystem_mid17;
		private static readonly JMethod getLastModifiedTime_mid18;
		private static readonly JMethod getPathSeparator_mid19;
		private static readonly JMethod getSeparator_mid20;
		private static readonly JMethod getSpace_mid21;
		private static readonly JMethod listRoots_mid22;
		private static readonly JMethod prefixLength_mid23;
		private static readonly JMethod rename_mid24;
		private static readonly JMethod setLastModifiedTime_mid25;
		private static readonly JMethod setPermission_mid26;

		static FileSystem ()
		{
			// Must run before the lookups below, since each of them is a call on clazz.
			clazz = JClass.ForName("java/io/FileSystem");
			// Each descriptor lists the parameter types in parentheses and then the return type:
			// here one File argument and an int result.
			hashCode_mid0 = clazz.GetMethod("hashCode", "(Ljava/io/File;)I");
			getLength_mid1 = clazz.GetMethod("getLength", "(Ljava/io/File;)J");
			compare_mid2 = clazz.GetMethod("compare", "(Ljava/io/File;Ljava/io/File;)I");
			isAbsolute_mid3 = clazz.GetMethod("isAbsolute", "(Ljava/io/File;)Z");
			setReadOnly_mid4 = clazz.GetMethod("setReadOnly", "(Ljava/io/File;)Z");
			checkAccess_mid5 = clazz.GetMethod("checkAccess", "(Ljava/io/File;I)Z");
			list_mid6 = clazz.GetMethod("list", "(Ljava/io/File;)[Ljava/lang/String;");
			// The two resolve overloads share a name, so only their descriptors tell them apart:
			// two strings in, or one File in, each returning a string.
			resolve_mid7 = clazz.GetMethod("resolve", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			resolve_mid8 = clazz.GetMethod("resolve", "(Ljava/io/File;)Ljava/lang/String;");
			normalize_mid9 = clazz.GetMethod("normalize", "(Ljava/lang/String;)Ljava/lang/String;");
			canonicalize_mid10 = clazz.GetMethod("canonicalize", "(Ljava/lang/String;)Ljava/lang/String;");
			delete_mid11 = clazz.GetMethod("delete", "(Ljava/io/File;)Z");
			createDirectory_mid12 = clazz.GetMethod("createDirectory", "(Ljava/io/File;)Z");
			createFileExclusively_mid13 = clazz.GetMethod("createFileExclusively", "(Ljava/lang/String;)Z");
			fromURIPath_mid14 = clazz.GetMethod("fromURIPath", "(Ljava/lang/String;)Ljava/lang/String;");
			getBooleanAttributes_mid15 = clazz.GetMethod("getBooleanAttributes", "(Ljava/io/File;)I");
			getDefaultParent_mid16 = clazz.GetMethod("getDefaultParent", "()Ljava/lang/String;");
			// Only this lookup uses GetStaticMethod, because the Java factory is static and is
			// called without an instance.
			getFileSystem_mid17 = clazz.GetStaticMethod("getFileSystem", "()Ljava/io/FileSystem;");
			getLastModifiedTime_mid18 = clazz.GetMethod("getLastModifiedTime", "(Ljava/io/File;)J");
			getPathSeparator_mid19 = clazz.GetMethod("getPathSeparator", "()C");
			getSeparator_mid20 = clazz.GetMethod("getSeparator", "()C");
			getSpace_mid21 = clazz.GetMethod("getSpace", "(Ljava/io/File;I)J");
			listRoots_mid22 = clazz.GetMethod("listRoots", "()[Ljava/io/File;");
			prefixLength_mid23 = clazz.GetMethod("prefixLength", "(Ljava/lang/String;)I");
			rename_mid24 = clazz.GetMethod("rename", "(Ljava/io/File;Ljava/io/File;)Z");
			setLastModifiedTime_mid25 = clazz.GetMethod("setLastModifiedTime", "(Ljava/io/File;J)Z");
			// Descriptor IZZ means an int followed by two booleans, matching the C# setPermission
			// parameters.
			setPermission_mid26 = clazz.GetMethod("setPermission", "(Ljava/io/File;IZZ)Z");
		}

		protected FileSystem (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		/// <summary>
		/// Adopts an existing Java object reference instead of constructing a new one.
		/// </summary>
		public FileSystem (JObject other) : base (other) { }

		#endregion

		#region Properties

		public static JClass JClass {
			get {
				return clazz;
			}
		}
		#endregion

		#region Java to C# adapters

		/// <summary>
		/// Abstract members mirror the Java methods one for one, and a subclass must supply each
		/// body.
		/// </summary>
		public abstract int hashCode (File arg0);
		public abstract long getLength (File arg0);
		public abstract int compare (File arg0, File arg1);
		public abstract bool isAbsolute (File arg0);
		public abstract bool setReadOnly (File arg0);
		public abstract bool checkAccess (File arg0, int arg1);
		public abstract java.lang.String[] list (File arg0);
		public abstract java.lang.String resolve (java.lang.String arg0, java.lang.String arg1);
		public abstract java.lang.String resolve (File arg0);
		public abstract java.lang.String normalize (java.lang.String arg0);
		public abstract java.lang.String canonicalize (java.lang.String arg0);
		public abstract bool delete (File arg0);
		public abstract bool createDirectory (File arg0);
		public abstract bool createFileExclusively (java.lang.String arg0);
		public abstract java.lang.String fromURIPath (java.lang.String arg0);
		public abstract int getBooleanAttributes (File arg0);
		public abstract java.lang.String getDefaultParent ();
		public abstract long getLastModifiedTime (File arg0);
		public abstract char getPathSeparator ();
		public abstract char getSeparator ();
		public abstract long getSpace (File arg0, int arg1);
		public abstract File[] listRoots ();
		public abstract int prefixLength (java.lang.String arg0);
		public abstract bool rename (File arg0, File arg1);
		public abstract bool setLastModifiedTime (File arg0, long arg1);
		public abstract bool setPermission (File arg0, int arg1, bool arg2, bool arg3);
		/// <summary>
		/// Passes null as the target because the Java method is static, then wraps the returned
		/// reference in FileSystemJNIImpl, since the abstract type itself cannot be instantiated.
		/// </summary>
		public static FileSystem getFileSystem ()
		{
			return new FileSystemJNIImpl(getFileSystem_mid17.CallObject(null));
		}
		#endregion

	}
}
