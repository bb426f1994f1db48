/*
 * Wraps a Java class whose static init method takes no arguments and returns nothing. The C# init
 * forwards that call, and the parameterless constructor creates a Java instance through the
 * no-argument constructor handle.
 */
namespace com.dormeto.scaledriver {

	public class _package : java.lang.Object {
		public _package() : base (ctor0, System.Array.Empty<object>()){}
		protected _package(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public _package(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JMethod init_mid0;

		static _package () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/scaledriver/_package");
			ctor0 = clazz.GetConstructor ("()V");
			init_mid0 = clazz.GetStaticMethod ("init", "()V");
		}

		/// <summary>
		/// This is a static call, so null is passed as the target object; the Java side decides
		/// what the initialization does.
		/// </summary>
		public static void init () {
			init_mid0.CallVoid (null);
		}
	}
}
