/*
 * Wraps java.util.concurrent.Exchanger through JNI. It can create a new Java Exchanger or wrap an
 * existing one. The two exchange overloads call cached method handles on that object.
 */
using Caffeine;
using Caffeine.Jni;
using java.util.concurrent;

namespace java.util.concurrent {
	public class Exchanger : java.lang.Object {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod exchange_mid0;
		private static readonly JMethod exchange_mid1;
		/// <summary>
		/// Builds a new Java Exchanger through the "()V" constructor handle cached by the static
		/// constructor.
		/// </summary>
		public Exchanger() : base(ctor0) {}
		protected Exchanger(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public Exchanger(JObject other) : base(other) {}
		public static JClass JClass {
			get { return clazz; }
		}
		/// <summary>
		/// The result comes back wrapped as a plain java.lang.Object, whatever its runtime Java
		/// type.
		/// </summary>
		public virtual java.lang.Object exchange(java.lang.Object arg0, long arg1, TimeUnit arg2) {
			return new java.lang.Object(exchange_mid0.CallObject(this, arg0, arg1, arg2));
		}
		public virtual java.lang.Object exchange(java.lang.Object arg0) {
			return new java.lang.Object(exchange_mid1.CallObject(this, arg0));
		}
		static Exchanger() {
			clazz = JClass.ForName("java/util/concurrent/Exchanger");
			ctor0 = clazz.GetConstructor("()V");
			exchange_mid0 = clazz.GetMethod("exchange", "(Ljava/lang/Object;JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
			exchange_mid1 = clazz.GetMethod("exchange", "(Ljava/lang/Object;)Ljava/lang/Object;");
		}
	}
}
