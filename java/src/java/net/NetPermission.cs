/*
 * Wraps Java's NetPermission: both of its Java constructors take a permission name, the second
 * also an actions string, and each C# constructor passes one of them to the base wrapper.
 */
using Caffeine.Jni;
using java.lang;

namespace java.net {
	public sealed class NetPermission : java.security.BasicPermission {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		
		static NetPermission () {
			clazz = JClass.ForName ("java/net/NetPermission");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/String;)V");
		}
		
		public NetPermission (String arg0) : base (ctor0, arg0) {}
		
		/// <summary>
		/// Uses ctor1, the two-String constructor.
		/// </summary>
		public NetPermission (String arg0, String arg1) : base (ctor1, arg0, arg1) {}
		
		protected NetPermission (JConstructor ctr, params object [] args) : base (ctr, args) {}

		public NetPermission (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }
	}
}
