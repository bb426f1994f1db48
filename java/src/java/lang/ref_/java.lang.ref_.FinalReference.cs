/*
 * Wraps a Java FinalReference. It either creates one from a referent object and a ReferenceQueue
 * through the single Java constructor with that signature, or wraps an existing reference.
 */
using System;
using Caffeine.Jni;
namespace java.lang.ref_
{
	internal class FinalReference : Reference
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/lang/ref/FinalReference");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/Object;Ljava/lang/ref/ReferenceQueue;)V");
		public FinalReference(Object arg0, ReferenceQueue arg1) : base (ctor0, new object[]{arg0,arg1}) {}
		/// <summary>
		/// Finalizer uses this to pass its own constructor handle and arguments.
		/// </summary>
		protected FinalReference(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public FinalReference(Caffeine.Jni.JObject other) : base(other) {}
	}
}
