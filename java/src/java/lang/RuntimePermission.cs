using Caffeine.Jni;

namespace java.lang {
	/// <summary>
	/// Both public constructors create a new Java RuntimePermission through the matching
	/// constructor handle.
	/// </summary>
	public sealed class RuntimePermission:java.security.BasicPermission {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		static RuntimePermission() {
			clazz=JClass.ForName("java/lang/RuntimePermission");
			ctor0=clazz.GetConstructor("(Ljava/lang/String;)V");
			// This is the (name, actions) form. The two strings go to Java in that order.
			ctor1=clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
		}
		public RuntimePermission(java.lang.String arg0):base(ctor0,arg0) {
		}
		public RuntimePermission(java.lang.String arg0,java.lang.String arg1):base(ctor1,arg0,arg1) {
		}
		protected RuntimePermission(JConstructor ctr,params object[] args):base(ctr,args) {
		}
		public RuntimePermission(JObject other):base(other) {
		}
		public static new JClass JClass {
			get {
				return clazz;
			}
		}
	}
}
