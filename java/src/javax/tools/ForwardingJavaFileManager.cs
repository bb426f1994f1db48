/*
 * Exposes javax.tools.ForwardingJavaFileManager, a JavaFileManager that passes every request on to
 * another file manager it wraps on the JVM. No Java constructor handle is resolved here, so .NET
 * code either wraps an existing Java object or reaches the protected constructor from a subclass
 * that supplies its own. Each method forwards its arguments to the Java object. Results of
 * interface or abstract types, such as ClassLoader, Iterable, FileObject and JavaFileObject, come
 * back wrapped in the matching JNIImpl class, because the concrete Java type is not known on this
 * side.
 */
namespace javax.tools {

	public class ForwardingJavaFileManager : global::java.lang.Object, global::javax.tools.JavaFileManager {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod getClassLoader_mid0;
		private static readonly global::Caffeine.Jni.JMethod list_mid1;
		private static readonly global::Caffeine.Jni.JMethod close_mid2;
		private static readonly global::Caffeine.Jni.JMethod flush_mid3;
		private static readonly global::Caffeine.Jni.JMethod isSameFile_mid4;
		private static readonly global::Caffeine.Jni.JMethod getFileForInput_mid5;
		private static readonly global::Caffeine.Jni.JMethod getFileForOutput_mid6;
		private static readonly global::Caffeine.Jni.JMethod getJavaFileForInput_mid7;
		private static readonly global::Caffeine.Jni.JMethod getJavaFileForOutput_mid8;
		private static readonly global::Caffeine.Jni.JMethod handleOption_mid9;
		private static readonly global::Caffeine.Jni.JMethod hasLocation_mid10;
		private static readonly global::Caffeine.Jni.JMethod inferBinaryName_mid11;
		private static readonly global::Caffeine.Jni.JMethod isSupportedOption_mid12;
		/// <summary>
		/// Nested Java types are written with '$' in descriptors, as in JavaFileManager$Location.
		/// The C# side names them with '_', as in JavaFileManager_Location.
		/// </summary>
		static ForwardingJavaFileManager() {
			clazz = global::Caffeine.Jni.JClass.ForName("javax/tools/ForwardingJavaFileManager");
			getClassLoader_mid0 = clazz.GetMethod("getClassLoader", "(Ljavax/tools/JavaFileManager$Location;)Ljava/lang/ClassLoader;");
			list_mid1 = clazz.GetMethod("list", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/util/Set;Z)Ljava/lang/Iterable;");
			close_mid2 = clazz.GetMethod("close", "()V");
			flush_mid3 = clazz.GetMethod("flush", "()V");
			isSameFile_mid4 = clazz.GetMethod("isSameFile", "(Ljavax/tools/FileObject;Ljavax/tools/FileObject;)Z");
			getFileForInput_mid5 = clazz.GetMethod("getFileForInput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/lang/String;)Ljavax/tools/FileObject;");
			getFileForOutput_mid6 = clazz.GetMethod("getFileForOutput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/lang/String;Ljavax/tools/FileObject;)Ljavax/tools/FileObject;");
			getJavaFileForInput_mid7 = clazz.GetMethod("getJavaFileForInput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;)Ljavax/tools/JavaFileObject;");
			getJavaFileForOutput_mid8 = clazz.GetMethod("getJavaFileForOutput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;Ljavax/tools/FileObject;)Ljavax/tools/JavaFileObject;");
			handleOption_mid9 = clazz.GetMethod("handleOption", "(Ljava/lang/String;Ljava/util/Iterator;)Z");
			hasLocation_mid10 = clazz.GetMethod("hasLocation", "(Ljavax/tools/JavaFileManager$Location;)Z");
			inferBinaryName_mid11 = clazz.GetMethod("inferBinaryName", "(Ljavax/tools/JavaFileManager$Location;Ljavax/tools/JavaFileObject;)Ljava/lang/String;");
			isSupportedOption_mid12 = clazz.GetMethod("isSupportedOption", "(Ljava/lang/String;)I");
		}

		/// <summary>
		/// This class resolves no Java constructor, so a subclass must supply a JConstructor of its
		/// own to create a new Java object.
		/// </summary>
		protected ForwardingJavaFileManager(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public ForwardingJavaFileManager(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		/// <summary>
		/// ClassLoader is abstract in Java, so the result is wrapped in ClassLoaderJNIImpl.
		/// </summary>
		public virtual global::java.lang.ClassLoader getClassLoader(global::javax.tools.JavaFileManager_Location arg0) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = getClassLoader_mid0;
			global::java.lang.ClassLoader retval = new global::java.lang.ClassLoaderJNIImpl(method_.CallObject(self_,arg0));
			return retval;
		}

		/// <summary>
		/// arg1 is the package name, arg2 the set of JavaFileObject kinds to include, and arg3
		/// whether to descend into subpackages. For example, package "a" with arg3 true also lists
		/// files in "a.b".
		/// </summary>
		public virtual global::java.lang.Iterable list(global::javax.tools.JavaFileManager_Location arg0,global::java.lang.String arg1,global::java.util.Set arg2,bool arg3) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = list_mid1;
			global::java.lang.Iterable retval = new global::java.lang.IterableJNIImpl(method_.CallObject(self_,arg0,arg1,arg2,arg3));
			return retval;
		}

		/// <summary>
		/// Unlike the other methods, close and flush call the handle with this directly, with the
		/// same forwarding effect.
		/// </summary>
		public virtual void close() {
			close_mid2.CallVoid(this);
		}

		public virtual void flush() {
			flush_mid3.CallVoid(this);
		}

		/// <summary>
		/// The wrapped Java file manager decides the result. Java throws IllegalArgumentException
		/// if either object was not created by a compatible manager.
		/// </summary>
		public virtual bool isSameFile(global::javax.tools.FileObject arg0,global::javax.tools.FileObject arg1) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = isSameFile_mid4;
			bool retval = method_.CallBoolean(self_,arg0,arg1);
			return retval;
		}

		/// <summary>
		/// arg1 is the package name and arg2 a file name relative to it, for example package "p"
		/// and "data/x.txt".
		/// </summary>
		public virtual global::javax.tools.FileObject getFileForInput(global::javax.tools.JavaFileManager_Location arg0,global::java.lang.String arg1,global::java.lang.String arg2) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = getFileForInput_mid5;
			global::javax.tools.FileObject retval = new global::javax.tools.FileObjectJNIImpl(method_.CallObject(self_,arg0,arg1,arg2));
			return retval;
		}

		/// <summary>
		/// arg3 is a sibling file used as a hint for where the output goes. Java allows it to be
		/// null.
		/// </summary>
		public virtual global::javax.tools.FileObject getFileForOutput(global::javax.tools.JavaFileManager_Location arg0,global::java.lang.String arg1,global::java.lang.String arg2,global::javax.tools.FileObject arg3) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = getFileForOutput_mid6;
			global::javax.tools.FileObject retval = new global::javax.tools.FileObjectJNIImpl(method_.CallObject(self_,arg0,arg1,arg2,arg3));
			return retval;
		}

		/// <summary>
		/// arg1 is a binary class name such as "p.Outer$Inner", and arg2 selects the source or
		/// class form.
		/// </summary>
		public virtual global::javax.tools.JavaFileObject getJavaFileForInput(global::javax.tools.JavaFileManager_Location arg0,global::java.lang.String arg1,global::javax.tools.JavaFileObject_Kind arg2) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = getJavaFileForInput_mid7;
			global::javax.tools.JavaFileObject retval = new global::javax.tools.JavaFileObjectJNIImpl(method_.CallObject(self_,arg0,arg1,arg2));
			return retval;
		}

		public virtual global::javax.tools.JavaFileObject getJavaFileForOutput(global::javax.tools.JavaFileManager_Location arg0,global::java.lang.String arg1,global::javax.tools.JavaFileObject_Kind arg2,global::javax.tools.FileObject arg3) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = getJavaFileForOutput_mid8;
			global::javax.tools.JavaFileObject retval = new global::javax.tools.JavaFileObjectJNIImpl(method_.CallObject(self_,arg0,arg1,arg2,arg3));
			return retval;
		}

		/// <summary>
		/// When Java returns true, it has consumed the option's arguments from the iterator arg1.
		/// It returns false for an option it does not recognize.
		/// </summary>
		public virtual bool handleOption(global::java.lang.String arg0,global::java.util.Iterator arg1) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = handleOption_mid9;
			bool retval = method_.CallBoolean(self_,arg0,arg1);
			return retval;
		}

		public virtual bool hasLocation(global::javax.tools.JavaFileManager_Location arg0) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = hasLocation_mid10;
			bool retval = method_.CallBoolean(self_,arg0);
			return retval;
		}

		/// <summary>
		/// Maps a file object back to its binary class name within location arg0, the reverse of
		/// getJavaFileForInput.
		/// </summary>
		public virtual global::java.lang.String inferBinaryName(global::javax.tools.JavaFileManager_Location arg0,global::javax.tools.JavaFileObject arg1) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = inferBinaryName_mid11;
			global::java.lang.String retval = new global::java.lang.String(method_.CallObject(self_,arg0,arg1));
			return retval;
		}

		/// <summary>
		/// Java returns how many arguments the option takes, or -1 when the option is unsupported.
		/// For example, an option that takes one value yields 1.
		/// </summary>
		public virtual int isSupportedOption(global::java.lang.String arg0) {
			global::javax.tools.ForwardingJavaFileManager self_ = this;
			global::Caffeine.Jni.JMethod method_ = isSupportedOption_mid12;
			int retval = method_.CallInt(self_,arg0);
			return retval;
		}
	} // ForwardingJavaFileManager

} // javax.tools
