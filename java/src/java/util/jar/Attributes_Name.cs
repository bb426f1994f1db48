namespace java.util.jar {
public partial class Attributes : java.lang.Object
{
/// <summary>
/// Proxy for the nested Java class Attributes$Name. The '$' in the name it is looked up by is the
/// JVM binary form of a nested class.
/// </summary>
public class Name : java.lang.Object
/*MethodBuilder.GetOverrideByArguments match0*/
{
private static readonly Caffeine.Jni.JClass clazz;


	// Begin Class Header CreateConstructors
	static Name() {
		// "Attributes$Name" must use '$'. A '.' or '/' before Name would name a different class,
		// and the lookup would fail.
		clazz = Caffeine.Jni.JClass.ForName("java/util/jar/Attributes$Name");
		ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
		equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
	}
	private static readonly Caffeine.Jni.JConstructor ctor0;
	private static readonly Caffeine.Jni.JMethod equals_mid0;
	private static readonly Caffeine.Jni.JMethod toString_mid1;
	private static readonly Caffeine.Jni.JMethod hashCode_mid2;
	/// <summary>
	/// The Java constructor validates the string, so a name it rejects throws during construction.
	/// </summary>
	public Name(java.lang.String arg0) : base(ctor0, new object[]{arg0}) {}
	// End Class Header CreateConstructors

	protected Name(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
	
	public Name(Caffeine.Jni.JObject other) : base(other) {}
	
	// Begin Class Header CreateProperties
	public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	// End Class Header CreateProperties

	// Begin Class Header CreateMethods
	// Begin Method Header CreateMethod
// boolean java/util/jar/Attributes$Name.equals(java.lang.Object)
/*MethodBuilder.Create()*/
		public override bool equals(java.lang.Object arg0) {
		// Equality and hashCode are both delegated to Java, so Name keys match on the Java side
		// the same way they hash.
		bool _rtn = equals_mid0.CallBoolean(this, new object[]{arg0}); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// java.lang.String java/util/jar/Attributes$Name.toString()
/*MethodBuilder.Create()*/
		public override java.lang.String toString() {
		java.lang.String _rtn = new java.lang.String(toString_mid1.CallObject(this, new object[]{})); return _rtn;
	}
	// End Method Header CreateMethod

	// Begin Method Header CreateMethod
// int java/util/jar/Attributes$Name.hashCode()
/*MethodBuilder.Create()*/
		public override int hashCode() {
		int _rtn = hashCode_mid2.CallInt(this, new object[]{}); return _rtn;
	}
	// End Method Header CreateMethod

	// End Class Header CreateMethods
}	
}
}
