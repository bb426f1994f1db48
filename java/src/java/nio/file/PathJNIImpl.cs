/*
 * Exposes a Java java.nio.file.Path object to C# by holding a reference to it and forwarding each
 * call through JNI. The static constructor resolves the Path interface once and caches one method
 * handle per Java overload, keyed by its JNI descriptor, so all instances share the same handles.
 * Each wrapper method invokes its handle with this as the receiver. Primitive results come back
 * directly, and Java objects are wrapped in new C# wrappers such as PathJNIImpl, WatchKeyJNIImpl
 * or FileSystemJNIImpl. Instances come only from an existing JObject, because the target is an
 * interface with no constructor to call.
 */
using Caffeine.Jni;
namespace java.nio.file {
public sealed class PathJNIImpl : java.lang.Object, Path, java.lang.Comparable, java.lang.Iterable, Watchable {
	private static readonly JClass clazz;
	/// <summary>
	/// The numeric suffix only gives each cached method a distinct name, so overloads such as the
	/// two register or two endsWith handles do not clash. The overload a field holds is fixed by
	/// its descriptor in the static constructor.
	/// </summary>
	private static readonly JMethod equals_mid0;
	private static readonly JMethod toString_mid1;
	private static readonly JMethod register_mid2;
	private static readonly JMethod register_mid3;
	private static readonly JMethod hashCode_mid4;
	private static readonly JMethod compareTo_mid5;
	private static readonly JMethod getName_mid6;
	private static readonly JMethod endsWith_mid7;
	private static readonly JMethod endsWith_mid8;
	private static readonly JMethod startsWith_mid9;
	private static readonly JMethod startsWith_mid10;
	private static readonly JMethod iterator_mid11;
	private static readonly JMethod getParent_mid12;
	private static readonly JMethod isAbsolute_mid13;
	private static readonly JMethod resolve_mid14;
	private static readonly JMethod resolve_mid15;
	private static readonly JMethod normalize_mid16;
	private static readonly JMethod getFileName_mid17;
	private static readonly JMethod getFileSystem_mid18;
	private static readonly JMethod relativize_mid19;
	private static readonly JMethod getRoot_mid20;
	private static readonly JMethod toFile_mid21;
	private static readonly JMethod getNameCount_mid22;
	private static readonly JMethod resolveSibling_mid23;
	private static readonly JMethod resolveSibling_mid24;
	private static readonly JMethod subpath_mid25;
	private static readonly JMethod toAbsolutePath_mid26;
	private static readonly JMethod toRealPath_mid27;
	private static readonly JMethod toUri_mid28;
	private static readonly JMethod compareTo_mid29;

	/// <summary>
	/// Runs once, before the type is first used. If any lookup here throws, C# wraps the exception
	/// in a TypeInitializationException and the type stays unusable.
	/// </summary>
	static PathJNIImpl() {
		clazz = JClass.ForName("java/nio/file/Path");
		equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		// In JNI descriptors, L...; names a class, [ marks an array and $ marks a nested type.
		// This one is therefore register(WatchService, WatchEvent.Kind[]) returning WatchKey.
		register_mid2 = clazz.GetMethod("register", "(Ljava/nio/file/WatchService;[Ljava/nio/file/WatchEvent$Kind;)Ljava/nio/file/WatchKey;");
		register_mid3 = clazz.GetMethod("register", "(Ljava/nio/file/WatchService;[Ljava/nio/file/WatchEvent$Kind;[Ljava/nio/file/WatchEvent$Modifier;)Ljava/nio/file/WatchKey;");
		hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
		// compareTo is looked up twice. This handle takes a Path, while compareTo_mid29 takes
		// Object, matching the erased Comparable signature, and the class offers both overloads.
		compareTo_mid5 = clazz.GetMethod("compareTo", "(Ljava/nio/file/Path;)I");
		getName_mid6 = clazz.GetMethod("getName", "(I)Ljava/nio/file/Path;");
		endsWith_mid7 = clazz.GetMethod("endsWith", "(Ljava/nio/file/Path;)Z");
		endsWith_mid8 = clazz.GetMethod("endsWith", "(Ljava/lang/String;)Z");
		// The String and Path overloads of startsWith are cached in the opposite order from
		// endsWith. The wrappers below pair each handle with its overload by parameter type, not
		// by suffix.
		startsWith_mid9 = clazz.GetMethod("startsWith", "(Ljava/lang/String;)Z");
		startsWith_mid10 = clazz.GetMethod("startsWith", "(Ljava/nio/file/Path;)Z");
		iterator_mid11 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
		getParent_mid12 = clazz.GetMethod("getParent", "()Ljava/nio/file/Path;");
		isAbsolute_mid13 = clazz.GetMethod("isAbsolute", "()Z");
		resolve_mid14 = clazz.GetMethod("resolve", "(Ljava/lang/String;)Ljava/nio/file/Path;");
		resolve_mid15 = clazz.GetMethod("resolve", "(Ljava/nio/file/Path;)Ljava/nio/file/Path;");
		normalize_mid16 = clazz.GetMethod("normalize", "()Ljava/nio/file/Path;");
		getFileName_mid17 = clazz.GetMethod("getFileName", "()Ljava/nio/file/Path;");
		getFileSystem_mid18 = clazz.GetMethod("getFileSystem", "()Ljava/nio/file/FileSystem;");
		relativize_mid19 = clazz.GetMethod("relativize", "(Ljava/nio/file/Path;)Ljava/nio/file/Path;");
		getRoot_mid20 = clazz.GetMethod("getRoot", "()Ljava/nio/file/Path;");
		toFile_mid21 = clazz.GetMethod("toFile", "()Ljava/io/File;");
		getNameCount_mid22 = clazz.GetMethod("getNameCount", "()I");
		resolveSibling_mid23 = clazz.GetMethod("resolveSibling", "(Ljava/nio/file/Path;)Ljava/nio/file/Path;");
		resolveSibling_mid24 = clazz.GetMethod("resolveSibling", "(Ljava/lang/String;)Ljava/nio/file/Path;");
		// (II) means two int arguments, the begin index and the exclusive end index of the name
		// elements. For example, subpath(1, 3) on a/b/c/d gives b/c.
		subpath_mid25 = clazz.GetMethod("subpath", "(II)Ljava/nio/file/Path;");
		toAbsolutePath_mid26 = clazz.GetMethod("toAbsolutePath", "()Ljava/nio/file/Path;");
		toRealPath_mid27 = clazz.GetMethod("toRealPath", "([Ljava/nio/file/LinkOption;)Ljava/nio/file/Path;");
		toUri_mid28 = clazz.GetMethod("toUri", "()Ljava/net/URI;");
		compareTo_mid29 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
	}

	/// <summary>
	/// Wraps an existing Java Path reference without running any Java constructor. This is the only
	/// way to obtain an instance.
	/// </summary>
	public PathJNIImpl(JObject other) : base(other) {}

	/// <summary>
	/// new hides the inherited static JClass, so code asking this type for its class gets the Path
	/// interface rather than the base class's.
	/// </summary>
	public static new JClass JClass => clazz;
	/// <summary>
	/// Equality is Java's Path.equals; this class does not wire it to C# Equals or GetHashCode.
	/// </summary>
	public bool equals(java.lang.Object arg0) => equals_mid0.CallBoolean(this, arg0);
	public java.lang.String toString() {
		var ret = new java.lang.String(toString_mid1.CallObject(this));
		return ret;
	}

	/// <summary>
	/// The Kind array is passed as one argument next to the WatchService, and the returned Java
	/// WatchKey is wrapped in WatchKeyJNIImpl.
	/// </summary>
	public WatchKey register(WatchService arg0, WatchEvent_Kind[] arg1) => new WatchKeyJNIImpl(register_mid2.CallObject(this, arg0, arg1));
	public WatchKey register(WatchService arg0, WatchEvent_Kind[] arg1, WatchEvent_Modifier[] arg2) => new WatchKeyJNIImpl(register_mid3.CallObject(this, arg0, arg1, arg2));
	public int hashCode() => hashCode_mid4.CallInt(this);
	public int compareTo(Path arg0) => compareTo_mid5.CallInt(this, arg0);
	/// <summary>
	/// arg0 is a zero-based index into the name elements, from 0 up to getNameCount() minus one.
	/// For a/b/c, getName(1) yields b.
	/// </summary>
	public Path getName(int arg0) => new PathJNIImpl(getName_mid6.CallObject(this, arg0));
	public bool endsWith(Path arg0) => endsWith_mid7.CallBoolean(this, arg0);
	public bool endsWith(java.lang.String arg0) => endsWith_mid8.CallBoolean(this, arg0);
	public bool startsWith(java.lang.String arg0) => startsWith_mid9.CallBoolean(this, arg0);
	public bool startsWith(Path arg0) => startsWith_mid10.CallBoolean(this, arg0);
	/// <summary>
	/// The Java iterator is returned as the general IteratorJNIImpl wrapper, not as a Path-specific
	/// one.
	/// </summary>
	public java.util.Iterator iterator() => new java.util.IteratorJNIImpl(iterator_mid11.CallObject(this));
	public Path getParent() => new PathJNIImpl(getParent_mid12.CallObject(this));
	public bool isAbsolute() => isAbsolute_mid13.CallBoolean(this);
	public Path resolve(java.lang.String arg0) => new PathJNIImpl(resolve_mid14.CallObject(this, arg0));
	/// <summary>
	/// resolve appends arg0 to this path, so a/b resolved with c gives a/b/c. An absolute arg0 is
	/// returned as it is.
	/// </summary>
	public Path resolve(Path arg0) => new PathJNIImpl(resolve_mid15.CallObject(this, arg0));
	public Path normalize() => new PathJNIImpl(normalize_mid16.CallObject(this));
	public Path getFileName() => new PathJNIImpl(getFileName_mid17.CallObject(this));
	public FileSystem getFileSystem() => new FileSystemJNIImpl(getFileSystem_mid18.CallObject(this));
	/// <summary>
	/// relativize builds the path leading from this path to arg0. For a/b and a/b/c/d, the result
	/// is c/d.
	/// </summary>
	public Path relativize(Path arg0) => new PathJNIImpl(relativize_mid19.CallObject(this, arg0));
	public Path getRoot() => new PathJNIImpl(getRoot_mid20.CallObject(this));
	public java.io.File toFile() => new java.io.File(toFile_mid21.CallObject(this));
	public int getNameCount() => getNameCount_mid22.CallInt(this);
	/// <summary>
	/// resolveSibling resolves arg0 against this path's parent, so a/b with c gives a/c.
	/// </summary>
	public Path resolveSibling(Path arg0) => new PathJNIImpl(resolveSibling_mid23.CallObject(this, arg0));
	public Path resolveSibling(java.lang.String arg0) => new PathJNIImpl(resolveSibling_mid24.CallObject(this, arg0));
	public Path subpath(int arg0, int arg1) => new PathJNIImpl(subpath_mid25.CallObject(this, arg0, arg1));
	public Path toAbsolutePath() => new PathJNIImpl(toAbsolutePath_mid26.CallObject(this));
	/// <summary>
	/// arg0 is placed inside a one-element object array so the LinkOption array reaches Java as a
	/// single argument. Passed bare to a params object[] parameter, array covariance would spread
	/// it into separate arguments.
	/// </summary>
	public Path toRealPath(LinkOption[] arg0) => new PathJNIImpl(toRealPath_mid27.CallObject(this, new object[] { arg0 }));
	public java.net.URI toUri() => new java.net.URI(toUri_mid28.CallObject(this));
	/// <summary>
	/// This Object overload uses the handle resolved with the Object descriptor, while the Path
	/// overload above uses the Path one.
	/// </summary>
	public int compareTo(java.lang.Object arg0) => compareTo_mid29.CallInt(this, arg0);
}
}
