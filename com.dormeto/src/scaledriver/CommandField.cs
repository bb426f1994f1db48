/*
 * Wraps a Java class that exposes only a no-argument constructor. The parameterless C# constructor
 * creates a new Java instance through that handle, and the JObject constructor wraps an existing
 * one.
 */
namespace com.dormeto.scaledriver {

	public class CommandField : java.lang.Object {

		public CommandField() : base (ctor0, System.Array.Empty<object>()){}
		protected CommandField(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public CommandField(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JConstructor ctor0;
	
		static CommandField () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/scaledriver/CommandField");
			ctor0 = clazz.GetConstructor ("()V");
		}
	}
}
