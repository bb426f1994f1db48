/*
 * Wraps an existing Java Finalizer reference; no Java constructor is resolved, so no public
 * constructor creates a new one.
 */
using Caffeine.Jni;
namespace java.lang.ref_
{
	internal sealed class Finalizer : FinalReference
	{
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		private static readonly JClass clazz = JClass.ForName("java/lang/ref/Finalizer");
		protected Finalizer(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public Finalizer(Caffeine.Jni.JObject other) : base(other) {}
	}
}
