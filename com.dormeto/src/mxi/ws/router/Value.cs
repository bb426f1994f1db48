/*
 * Abstract root for the Java value types in this package. It offers only wrapping of an existing
 * object and a protected constructor for subclasses that pass their own Java constructor handle.
 */
namespace com.dormeto.mxi.ws.router {

	public abstract class Value : java.lang.Object, java.io.Serializable {
		protected Value(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public Value(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		static Value () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/Value");
		}
	}
}
