/*
 * Wraps the Java EnumConstantNotPresentException, which is built from an enum class and a constant
 * name; its two accessors call the Java getters and wrap each returned reference in a new C#
 * object.
 */
namespace java.lang {

	public class EnumConstantNotPresentException : RuntimeException {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0;
		private static readonly Caffeine.Jni.JMethod enumType_mid0, constantName_mid1;

		static EnumConstantNotPresentException() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/EnumConstantNotPresentException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Class;Ljava/lang/String;)V");
			enumType_mid0 = clazz.GetMethod("enumType", "()Ljava/lang/Class;");
			constantName_mid1 = clazz.GetMethod("constantName", "()Ljava/lang/String;");
		}

		/// <summary>
		/// Both arguments go to the single Java constructor with descriptor (Class, String).
		/// </summary>
		public EnumConstantNotPresentException(java.lang.Class arg0, java.lang.String arg1) : base (ctor0, arg0, arg1) {
		}

		protected EnumConstantNotPresentException(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}

		public EnumConstantNotPresentException(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		/// <summary>
		/// Each call makes a new Class wrapper, so two calls give distinct C# objects for the same
		/// Java class.
		/// </summary>
		public virtual java.lang.Class enumType() {
			var __result = new java.lang.Class(enumType_mid0.CallObject(this));
			return __result;
		}

		public virtual java.lang.String constantName() {
			var __result = new java.lang.String(constantName_mid1.CallObject(this));
			return __result;
		}
	}

}
