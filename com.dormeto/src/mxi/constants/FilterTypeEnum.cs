/*
 * Exposes a Java enum to C# through its static values and valueOf methods, which the static
 * constructor resolves once. Each call crosses into the JVM and wraps the constants it returns;
 * unlike MachineType, no constants are cached as fields.
 */
namespace com.dormeto.mxi.constants {
	public sealed class FilterTypeEnum : java.lang.Enum {
		static FilterTypeEnum () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/constants/FilterTypeEnum");
			values_mid0 = clazz.GetStaticMethod ("values", "()[Lcom/dormeto/mxi/constants/FilterTypeEnum;");
			valueOf_mid1 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Lcom/dormeto/mxi/constants/FilterTypeEnum;");
		}
		protected FilterTypeEnum(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public FilterTypeEnum(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JMethod values_mid0;
		private static readonly Caffeine.Jni.JMethod valueOf_mid1;

		/// <summary>
		/// The double cast through object succeeds only when Elements already holds an array whose
		/// element type fits FilterTypeEnum; otherwise it throws InvalidCastException.
		/// </summary>
		public static FilterTypeEnum[] values () {
			var __array = new Caffeine.Jni.JObjectArray(values_mid0.CallObject (null));
			return (FilterTypeEnum[]) (object) __array.Elements;
		}

		/// <summary>
		/// The name must match a constant exactly, as Java enum valueOf requires.
		/// </summary>
		public static FilterTypeEnum valueOf (java.lang.String arg0) {
			var __return = new FilterTypeEnum (valueOf_mid1.CallObject (null, arg0));
			return __return;
		}
	}
}
