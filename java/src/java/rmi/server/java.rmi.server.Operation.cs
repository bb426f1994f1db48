#pragma warning disable 1591

namespace java.rmi.server
{
	// <summary>
	// <para>An <code>Operation</code> object represents the signature of a method (its name and its parameter types).</para>
	// </summary>
	// <java-name>
	// java/rmi/server/Operation
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/rmi/server/Operation")]
	public partial class Operation : java.lang.Object
	{
		/// <summary>
		/// Handles are shared by all instances and resolved once when the type is first used.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getOperation_mid0;
		private static readonly global::Caffeine.Jni.JMethod toString_mid1;

		static Operation() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/rmi/server/Operation");

		 // The single String argument is the method signature text this operation represents.
		 ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		 getOperation_mid0 = clazz.GetMethod ("getOperation", "()Ljava/lang/String;");
		 toString_mid1 = clazz.GetMethod ("toString", "()Ljava/lang/String;");
		}


		// <java-name>
		// java/rmi/server/Operation
		// </java-name>
		// <summary>
		// <para>Wraps JNI type for well typed interop.</para>
		// </summary>
		public Operation (global::java.lang.String arg0) : base (ctor0, new object[]{arg0}) {}

		// <summary>
		// <para>Used by Caffeine framework to properly wrap sub types.<para/>
		// <para>Can be used by third-party JNI type builders.</para>
		// </summary>
		protected Operation (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		// <java-name>
		// java/rmi/server/Operation
		// </java-name>
		public Operation (global::Caffeine.Jni.JObject other) : base (other) {}

		/// <summary>
		/// <para>Gets the Java class for this type.</para>
		/// </summary>
		/// <returns>
		/// <para>The Java class.</para>
		/// </returns>
		public static global::Caffeine.Jni.JClass JClass {
		 get {
		  return clazz;
		 }
		}
		public virtual global::java.lang.String getOperation()
		{
			// Returns the string given at construction as a new Java String wrapper.
			return new global::java.lang.String(getOperation_mid0.CallObject((global::Caffeine.Jni.JObject)this));
		}

		public override global::java.lang.String toString()
		{
			// Delegated to Java, so the text matches what the Java side prints.
			return new global::java.lang.String(toString_mid1.CallObject((global::Caffeine.Jni.JObject)this));
		}
	}
}
