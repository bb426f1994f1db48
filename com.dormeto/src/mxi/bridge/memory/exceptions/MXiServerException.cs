/*
 * Bridges a Java exception class through JNI. The public constructors create a new Java exception
 * through a constructor handle picked by signature, and the JObject constructor wraps one that
 * already exists. The protected constructor lets subclasses such as ScaleDuplicateAddressException
 * supply their own handle.
 */
namespace mxi.bridge.memory.exceptions {

	public class MXiServerException : java.lang.Exception {
		public MXiServerException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor0,  new object[]{arg0, arg1}){}
		public MXiServerException(java.lang.Throwable arg0) : base(ctor1,  new object[]{arg0}){}
		public MXiServerException(java.lang.String arg0) : base(ctor2,  new object[]{arg0}){}
		public MXiServerException() : base (ctor3, System.Array.Empty<object>()){}
		protected MXiServerException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public MXiServerException(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JConstructor ctor1;

		private static readonly Caffeine.Jni.JConstructor ctor2;

		private static readonly Caffeine.Jni.JConstructor ctor3;

		/// <summary>
		/// Handle numbers follow this file's order, not ValidationException's: here ctor0 is
		/// (String, Throwable) and ctor1 is (Throwable).
		/// </summary>
		static MXiServerException () {
			clazz = Caffeine.Jni.JClass.ForName ("mxi/bridge/memory/exceptions/MXiServerException");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor ("(Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor3 = clazz.GetConstructor ("()V");
		}
	}
}
