/*
 * Abstract base for single-value Java types. It adds a no-argument constructor handle and declares
 * getValueString, which each subclass here overrides with a JNI call to its own Java method.
 */
namespace com.dormeto.mxi.ws.router {

	public abstract class ValueSimpleTypeBase : com.dormeto.mxi.ws.router.Value {
		/// <summary>
		/// Only a derived class can reach this constructor, since the class is abstract; it creates
		/// the object through this Java class's no-argument constructor.
		/// </summary>
		public ValueSimpleTypeBase() : base (ctor0, System.Array.Empty<object>()){}
		protected ValueSimpleTypeBase(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public ValueSimpleTypeBase(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JMethod getValueString_mid0;

		static ValueSimpleTypeBase () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/ValueSimpleTypeBase");
			ctor0 = clazz.GetConstructor ("()V");
			getValueString_mid0 = clazz.GetMethod ("getValueString", "()Ljava/lang/String;");
		}

		public abstract java.lang.String getValueString ();

	}
}
