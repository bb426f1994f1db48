using Caffeine.Jni;

namespace java.lang {
	/// <summary>
	/// Holds only the class handle for java.lang.StringCoding. No methods are bound.
	/// </summary>
	internal class StringCoding:Object {
		private static readonly JClass clazz;
		static StringCoding() {
			clazz=JClass.ForName("java/lang/StringCoding");
		}
		protected StringCoding(JConstructor ctr,params object[] args):base(ctr,args) {
		}
		public StringCoding(JObject other):base(other) {
		}
		public static new JClass JClass {
			get {
				return clazz;
			}
		}
	}
}
