/*
 * Forwards to a Java java.security.AlgorithmParameters object through JNI method handles cached
 * once in the static constructor. A caller first gets an instance from one of the static
 * getInstance factories and then calls one init overload. Only after that can it read the
 * parameters with getEncoded or getParameterSpec, because Java rejects reads before init. Java
 * byte arrays come back through JByteArray and are returned as C# byte arrays, and object results
 * are wrapped in C# wrapper types.
 */
using Caffeine.Jni;
namespace java.security {
public class AlgorithmParameters : java.lang.Object {
	private static readonly JClass clazz;
	private static readonly JMethod getInstance_mid0;
	private static readonly JMethod getInstance_mid1;
	private static readonly JMethod getInstance_mid2;
	private static readonly JMethod init_mid3;
	private static readonly JMethod init_mid4;
	private static readonly JMethod init_mid5;
	private static readonly JMethod getEncoded_mid6;
	private static readonly JMethod getEncoded_mid7;
	private static readonly JMethod getAlgorithm_mid8;
	private static readonly JMethod getProvider_mid9;
	private static readonly JMethod getParameterSpec_mid10;
	private static readonly JMethod toString_mid11;

	static AlgorithmParameters() {
		clazz = JClass.ForName("java/security/AlgorithmParameters");
		// Static methods are looked up with GetStaticMethod and later called with a null receiver.
		// The three factories differ in how the provider is given: as a Provider object, as a
		// provider name, or not at all.
		getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Provider;)Ljava/security/AlgorithmParameters;");
		getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/AlgorithmParameters;");
		getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;)Ljava/security/AlgorithmParameters;");
		init_mid3 = clazz.GetMethod("init", "([B)V");
		init_mid4 = clazz.GetMethod("init", "([BLjava/lang/String;)V");
		init_mid5 = clazz.GetMethod("init", "(Ljava/security/spec/AlgorithmParameterSpec;)V");
		getEncoded_mid6 = clazz.GetMethod("getEncoded", "()[B");
		getEncoded_mid7 = clazz.GetMethod("getEncoded", "(Ljava/lang/String;)[B");
		getAlgorithm_mid8 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
		getProvider_mid9 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
		getParameterSpec_mid10 = clazz.GetMethod("getParameterSpec", "(Ljava/lang/Class;)Ljava/security/spec/AlgorithmParameterSpec;");
		toString_mid11 = clazz.GetMethod("toString", "()Ljava/lang/String;");
	}

	/// <summary>
	/// Lets subclasses run a specific Java constructor with their own arguments, whereas the public
	/// constructor below only wraps an existing reference.
	/// </summary>
	protected AlgorithmParameters(JConstructor ctr, params object[] args) : base(ctr, args) {}

	public AlgorithmParameters(JObject other) : base(other) {}

	public static new JClass JClass => clazz;
	public static AlgorithmParameters getInstance(java.lang.String arg0, Provider arg1) => new AlgorithmParameters(getInstance_mid0.CallObject(null, arg0, arg1));
	public static AlgorithmParameters getInstance(java.lang.String arg0, java.lang.String arg1) => new AlgorithmParameters(getInstance_mid1.CallObject(null, arg0, arg1));
	public static AlgorithmParameters getInstance(java.lang.String arg0) => new AlgorithmParameters(getInstance_mid2.CallObject(null, arg0));
	public void init(byte[] arg0) => init_mid3.CallVoid(this, arg0);
	/// <summary>
	/// Same encoded input as the single-argument init, with arg1 naming the format used to decode
	/// it.
	/// </summary>
	public void init(byte[] arg0, java.lang.String arg1) => init_mid4.CallVoid(this, arg0, arg1);
	public void init(java.security.spec.AlgorithmParameterSpec arg0) => init_mid5.CallVoid(this, arg0);
	public byte[] getEncoded() {
		// The returned Java array is wrapped in JByteArray, and its Elements are cast to byte[].
		// getEncoded(String) below does the same for a named format.
		var ret = new JByteArray(getEncoded_mid6.CallObject(this));
		return (byte[])ret.Elements;
	}

	public byte[] getEncoded(java.lang.String arg0) {
		var ret = new JByteArray(getEncoded_mid7.CallObject(this, arg0));
		return (byte[])ret.Elements;
	}

	public java.lang.String getAlgorithm() {
		var ret = new java.lang.String(getAlgorithm_mid8.CallObject(this));
		return ret;
	}

	public Provider getProvider() {
		var ret = new ProviderJNIImpl(getProvider_mid9.CallObject(this));
		return ret;
	}

	/// <summary>
	/// The result is always wrapped as the general AlgorithmParameterSpecJNIImpl, whatever spec
	/// class arg0 names, so callers get the interface wrapper and not a type-specific one.
	/// </summary>
	public java.security.spec.AlgorithmParameterSpec getParameterSpec(java.lang.Class arg0) {
		var ret = new java.security.spec.AlgorithmParameterSpecJNIImpl(getParameterSpec_mid10.CallObject(this, arg0));
		return ret;
	}

	/// <summary>
	/// sealed override stops subclasses from overriding this further, so it keeps forwarding to the
	/// Java toString.
	/// </summary>
	public sealed override java.lang.String toString() {
		var ret = new java.lang.String(toString_mid11.CallObject(this));
		return ret;
	}
}
}
