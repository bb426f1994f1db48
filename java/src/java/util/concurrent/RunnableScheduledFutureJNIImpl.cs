/*
 * Wraps a Java object reference of the RunnableScheduledFuture interface so C# code can call its
 * methods through JNI. Each method ID is looked up once, when the type is initialized, from the
 * Java interface by name and JNI type signature. Every public method forwards to the matching ID
 * with this as the receiver. Object results come back wrapped in a new java.lang.Object, and
 * primitive results are returned as they are.
 */
using System;
using Caffeine.Jni;

namespace java.util.concurrent {
	public sealed class RunnableScheduledFutureJNIImpl : java.lang.Object, RunnableScheduledFuture {
		private static readonly JClass clazz = JClass.ForName("java/util/concurrent/RunnableScheduledFuture");
		private static readonly JMethod isPeriodic_mid0 = clazz.GetMethod("isPeriodic", "()Z");
		private static readonly JMethod run_mid1 = clazz.GetMethod("run", "()V");
		/// <summary>
		/// The two get overloads share a name and differ only by descriptor: this one takes a Java
		/// long and a TimeUnit, the next takes nothing, and the signature string is what picks the
		/// Java overload.
		/// </summary>
		private static readonly JMethod get_mid2 = clazz.GetMethod("get", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
		private static readonly JMethod get_mid3 = clazz.GetMethod("get", "()Ljava/lang/Object;");
		private static readonly JMethod cancel_mid4 = clazz.GetMethod("cancel", "(Z)Z");
		private static readonly JMethod isDone_mid5 = clazz.GetMethod("isDone", "()Z");
		private static readonly JMethod isCancelled_mid6 = clazz.GetMethod("isCancelled", "()Z");
		private static readonly JMethod getDelay_mid7 = clazz.GetMethod("getDelay", "(Ljava/util/concurrent/TimeUnit;)J");
		private static readonly JMethod compareTo_mid8 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
		public RunnableScheduledFutureJNIImpl(JObject other) : base(other) {}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		public bool isPeriodic() {
			bool ret = isPeriodic_mid0.CallBoolean(this);
			return ret;
		}
		public void run() {
			run_mid1.CallVoid(this);
		}
		public java.lang.Object get(long arg0, TimeUnit arg1) {
			java.lang.Object ret = new java.lang.Object(get_mid2.CallObject(this, arg0, arg1));
			return ret;
		}
		public java.lang.Object get() {
			java.lang.Object ret = new java.lang.Object(get_mid3.CallObject(this));
			return ret;
		}
		public bool cancel(bool arg0) {
			bool ret = cancel_mid4.CallBoolean(this, arg0);
			return ret;
		}
		public bool isDone() {
			bool ret = isDone_mid5.CallBoolean(this);
			return ret;
		}
		public bool isCancelled() {
			bool ret = isCancelled_mid6.CallBoolean(this);
			return ret;
		}
		public long getDelay(TimeUnit arg0) {
			long ret = getDelay_mid7.CallLong(this, arg0);
			return ret;
		}
		public int compareTo(java.lang.Object arg0) {
			int ret = compareTo_mid8.CallInt(this, arg0);
			return ret;
		}
	}
}
