/*
 * Wraps the Java ActivityRequiredException, a RemoteException subclass, so it can be built from
 * .NET with any of its four Java constructors or around an existing reference. The static
 * constructor resolves the class and one handle per constructor. Each public constructor passes
 * its handle and arguments to the base wrapper.
 */
using System;


#pragma warning disable 1591

namespace javax.activity
{
	public class ActivityRequiredException : global::java.rmi.RemoteException
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;
		private static readonly global::Caffeine.Jni.JConstructor ctor2;
		private static readonly global::Caffeine.Jni.JConstructor ctor3;

		static ActivityRequiredException()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/activity/ActivityRequiredException");
			// Each descriptor fixes the Java parameter list: ctor0 takes a message String and a
			// cause Throwable, while ctor3, "()V", takes none.
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor ("(Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor3 = clazz.GetConstructor ("()V");
		}
		
		public ActivityRequiredException (global::java.lang.String @arg0, global::java.lang.Throwable @arg1) : base (ctor0, new object[] { @arg0, @arg1 }) {}
		
		public ActivityRequiredException (global::java.lang.Throwable @arg0) : base (ctor1, new object[] { @arg0 }) {}
		
		public ActivityRequiredException (global::java.lang.String @arg0) : base (ctor2, new object[] { @arg0 }) {}
		
		/// <summary>
		/// The empty array matches the zero-argument descriptor of ctor3.
		/// </summary>
		public ActivityRequiredException () : base (ctor3, new object[0]) {}

		protected ActivityRequiredException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		public ActivityRequiredException (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

	} /* class ActivityRequiredException */
}

#pragma warning restore 1591
