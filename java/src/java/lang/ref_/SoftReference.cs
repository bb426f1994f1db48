using Caffeine.Jni;

namespace java.lang.ref_ {
	public class SoftReference:Reference {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JMethod get_mid0;
		static SoftReference() {
			clazz=JClass.ForName("java/lang/ref/SoftReference");
			ctor0=clazz.GetConstructor("(Ljava/lang/Object;)V");
			ctor1=clazz.GetConstructor("(Ljava/lang/Object;Ljava/lang/ref/ReferenceQueue;)V");
			get_mid0=clazz.GetMethod("get","()Ljava/lang/Object;");
		}
		public SoftReference(java.lang.Object arg0):base(ctor0,arg0) {
		}
		public SoftReference(java.lang.Object arg0,java.lang.ref_.ReferenceQueue arg1):base(ctor1,arg0,arg1) {
		}
		protected SoftReference(JConstructor ctr,params object[] args):base(ctr,args) {
		}
		public SoftReference(JObject other):base(other) {
		}
		public static new JClass JClass {
			get {
				return clazz;
			}
		}
		public override java.lang.Object get() {
			// The raw result goes into a new plain Object wrapper on every call, whatever the
			// referent's Java type is.
			return new java.lang.Object(get_mid0.CallObject(this));
		}
	}
}
