/*
 * Lets C# invoke call() on a Java Callable object through a handle resolved once on the interface,
 * returning the result as an untyped java.lang.Object wrapper.
 */
using System;
using Caffeine.Jni;

namespace java.util.concurrent {
	public sealed class CallableJNIImpl : java.lang.Object, Callable {
		private static readonly JClass clazz;
		private static readonly JMethod call_mid0;
		static CallableJNIImpl() {
			clazz = JClass.ForName("java/util/concurrent/Callable");
			call_mid0 = clazz.GetMethod("call", "()Ljava/lang/Object;");
		}

		public CallableJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public java.lang.Object call() {
			java.lang.Object returnValue = new java.lang.Object(call_mid0.CallObject(this));
			return returnValue;
		}
	}
}
