/*
 * Wraps java/lang/ref/WeakReference so .NET code can create a Java weak reference to a Java object
 * or adopt one that already exists. A new reference can optionally be registered with a
 * ReferenceQueue.
 */
namespace java.lang.ref_
{
	using global::System;

	using Caffeine.Jni ;

	public class WeakReference : /* extends */ java.lang.ref_.Reference
	{
		private static readonly JClass clazz ;
		private static readonly JConstructor ctor0 ;
		private static readonly JConstructor ctor1 ;

		static WeakReference()
		{
			clazz =  JClass.ForName("java/lang/ref/WeakReference");

			ctor0 =  clazz.GetConstructor("(Ljava/lang/Object;)V");
			ctor1 =  clazz.GetConstructor("(Ljava/lang/Object;Ljava/lang/ref/ReferenceQueue;)V");
		}

		public WeakReference(java.lang.Object arg0) : base(ctor0, arg0) {}

		/// <summary>
		/// Passing a queue selects the two-argument Java constructor, so the new reference is
		/// registered with arg1 when it is created.
		/// </summary>
		public WeakReference(java.lang.Object arg0, ReferenceQueue arg1) : base(ctor1, arg0, arg1) {}

		protected WeakReference(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public WeakReference(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		//----------------------------------------------------------------------

	}
}
