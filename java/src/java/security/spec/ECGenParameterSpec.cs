/*
 * Wraps Java's java.security.spec.ECGenParameterSpec, which names an elliptic curve for key
 * generation. The public constructor passes that name to Java, and getName reads it back.
 */
using Caffeine.Jni;
namespace java.security.spec {
public class ECGenParameterSpec : java.lang.Object, AlgorithmParameterSpec {
	private static readonly JClass clazz;
	private static readonly JConstructor ctor0;
	private static readonly JMethod getName_mid0;

	static ECGenParameterSpec() {
		clazz = JClass.ForName("java/security/spec/ECGenParameterSpec");
		ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
		getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
	}

	/// <summary>
	/// arg0 is the standard curve name, handed to the Java constructor as its single argument.
	/// </summary>
	public ECGenParameterSpec(java.lang.String arg0) : base(ctor0, new object[] { arg0 }) {}

	protected ECGenParameterSpec(JConstructor ctr, params object[] args) : base(ctr, args) {}

	public ECGenParameterSpec(JObject other) : base(other) {}

	public static new JClass JClass => clazz;
	public virtual java.lang.String getName() {
		var ret = new java.lang.String(getName_mid0.CallObject(this));
		return ret;
	}
}
}
