/*
 * Wraps Java java.rmi.Remote objects, carrying only the reference and the resolved class handle.
 */
using Caffeine.Jni;
namespace java.rmi {
public sealed class RemoteJNIImpl : java.lang.Object, Remote {
	private static readonly JClass clazz;

	static RemoteJNIImpl() {
		clazz = JClass.ForName("java/rmi/Remote");
	}

	public RemoteJNIImpl(JObject other) : base(other) {}

	public static new JClass JClass => clazz;
}
}
