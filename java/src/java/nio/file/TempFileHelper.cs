/*
 * Resolves the Java class java/nio/file/TempFileHelper and wraps its instances; it declares no
 * methods, only the class handle and two constructors.
 */
using Caffeine.Jni;
namespace java.nio.file {
internal class TempFileHelper : java.lang.Object {
	private static readonly JClass clazz;

	static TempFileHelper() {
		clazz = JClass.ForName("java/nio/file/TempFileHelper");
	}

	protected TempFileHelper(JConstructor ctr, params object[] args) : base(ctr, args) {}

	public TempFileHelper(JObject other) : base(other) {}

	public static new JClass JClass => clazz;
}
}
