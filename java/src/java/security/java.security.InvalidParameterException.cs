#pragma warning disable 1591

namespace java.security
{
	// <summary>
	// <para>This exception, designed for use by the JCA/JCE engine classes, is thrown when an invalid parameter is passed to a method.</para>
	// </summary>
	// <since>1.2</since>
	// <java-name>
	// java/security/InvalidParameterException
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/security/InvalidParameterException")]
	public partial class InvalidParameterException : global::java.lang.IllegalArgumentException
	{
		/// <summary>
		/// Both constructors are bound because Java offers a no-argument and a message form.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;

		static InvalidParameterException() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/security/InvalidParameterException");

		 // An empty object array is passed to match the "()V" descriptor; passing any argument
		 // would not fit it.
		 ctor0 = clazz.GetConstructor ("()V");
		 ctor1 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		}


		// <java-name>
		// java/security/InvalidParameterException
		// </java-name>
		// <summary>
		// <para>Wraps JNI type for well typed interop.</para>
		// </summary>
		public InvalidParameterException () : base (ctor0, new object[]{}) {}

		// <java-name>
		// java/security/InvalidParameterException
		// </java-name>
		// <summary>
		// <para>Constructs an InvalidParameterException with the given detail message.</para>
		// </summary>
		// <param name="arg0"><para>the detail message. A detail message is a String that describes this particular exception.</para></param>
		public InvalidParameterException (global::java.lang.String arg0) : base (ctor1, new object[]{arg0}) {}

		// <summary>
		// <para>Used by Caffeine framework to properly wrap sub types.<para/>
		// <para>Can be used by third-party JNI type builders.</para>
		// </summary>
		protected InvalidParameterException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		// <java-name>
		// java/security/InvalidParameterException
		// </java-name>
		public InvalidParameterException (global::Caffeine.Jni.JObject other) : base (other) {}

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
	}
}
