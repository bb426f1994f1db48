/*
 * Wraps any Java object that implements Executor, so C# code can hand it a Runnable. When and on
 * which thread the task runs is decided by the Java executor.
 */
using System;
using Caffeine.Jni;

namespace java.util.concurrent {
	public sealed class ExecutorJNIImpl : java.lang.Object, java.util.concurrent.Executor {

		private static readonly JClass clazz;

		public static JClass JClass { get { return clazz; } }

		public void execute(java.lang.Runnable arg0) {
			execute_mid0.CallVoid(this, arg0);
		}

		private static readonly JMethod execute_mid0;

		static ExecutorJNIImpl() {
			clazz = JClass.ForName("java/util/concurrent/Executor");
			execute_mid0 = clazz.GetMethod("execute", "(Ljava/lang/Runnable;)V");
		}

		public ExecutorJNIImpl(JObject other) : base(other) {}
	}
}
