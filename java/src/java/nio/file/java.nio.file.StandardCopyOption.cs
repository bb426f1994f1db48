#pragma warning disable 1591

namespace java.nio.file
{
	// <summary>
	// <para>Defines the standard copy options.</para>
	// </summary>
	// <since>1.7</since>
	// <java-name>
	// java/nio/file/StandardCopyOption
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/nio/file/StandardCopyOption")]
	public sealed partial class StandardCopyOption : global::java.lang.Enum, CopyOption
	{
		/// <summary>
		/// Enum constants are not bound as fields; they are reached through values or valueOf.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod values_mid0;
		private static readonly global::Caffeine.Jni.JMethod valueOf_mid1;

		static StandardCopyOption() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/nio/file/StandardCopyOption");

		 // The array descriptor names StandardCopyOption elements, matching the cast of Elements
		 // below.
		 values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/StandardCopyOption;");
		 valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/StandardCopyOption;");
		}


		// <summary>
		// <para>Used by Caffeine framework to properly wrap sub types.<para/>
		// <para>Can be used by third-party JNI type builders.</para>
		// </summary>
		protected StandardCopyOption (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		// <java-name>
		// java/nio/file/StandardCopyOption
		// </java-name>
		public StandardCopyOption (global::Caffeine.Jni.JObject other) : base (other) {}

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

		public static global::java.nio.file.StandardCopyOption[] values()
		{
			var jarr = new global::Caffeine.Jni.JObjectArray(values_mid0.CallObject((global::Caffeine.Jni.JObject)null));
			// The cast relies on JObjectArray producing elements of this wrapper type; otherwise
			// it throws InvalidCastException.
			return (global::java.nio.file.StandardCopyOption[])jarr.Elements;
		}

		public static global::java.nio.file.StandardCopyOption valueOf(global::java.lang.String arg0)
		{
			// The name must match a constant exactly, or Java throws IllegalArgumentException.
			return new global::java.nio.file.StandardCopyOption(valueOf_mid1.CallObject((global::Caffeine.Jni.JObject)null, arg0));
		}
	}
}
