/*
 * Mirrors javax.activity.ActivityCompletedException with four public constructors, one for each
 * Java constructor: message with cause, cause only, message only, and no arguments. Each picks its
 * handle from the static constructor and passes its arguments to Java in order, creating a new
 * Java exception object.
 */
using System;
using Caffeine.Jni;

namespace javax.activity {
	public class ActivityCompletedException : java.rmi.RemoteException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JConstructor ctor2;
		private static readonly JConstructor ctor3;
		static ActivityCompletedException() {
			clazz = JClass.ForName("javax/activity/ActivityCompletedException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor3 = clazz.GetConstructor("()V");
		}
		public ActivityCompletedException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor0, arg0, arg1) {}
		public ActivityCompletedException(java.lang.Throwable arg0) : base(ctor1, arg0) {}
		public ActivityCompletedException(java.lang.String arg0) : base(ctor2, arg0) {}
		public ActivityCompletedException() : base(ctor3) {}

		/// <summary>
		/// Lets a subclass supply its own Java constructor and arguments instead of one of the four
		/// above.
		/// </summary>
		protected ActivityCompletedException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public ActivityCompletedException(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
	}
}
