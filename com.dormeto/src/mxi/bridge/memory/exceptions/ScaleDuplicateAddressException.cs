/*
 * Wraps a Java subclass of MXiServerException that has only a no-argument constructor and a
 * message constructor. It passes its own constructor handles up through the protected base
 * constructor, so the Java constructor that runs is this subclass's.
 */
namespace mxi.bridge.memory.exceptions {

	public class ScaleDuplicateAddressException : mxi.bridge.memory.exceptions.MXiServerException {
		public ScaleDuplicateAddressException() : base (ctor0, System.Array.Empty<object>()){}
		public ScaleDuplicateAddressException(java.lang.String arg0) : base(ctor1,  new object[]{arg0}){}
		protected ScaleDuplicateAddressException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public ScaleDuplicateAddressException(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JConstructor ctor1;

		/// <summary>
		/// ctor0 takes no arguments, and ctor1 takes one String.
		/// </summary>
		static ScaleDuplicateAddressException () {
			clazz = Caffeine.Jni.JClass.ForName ("mxi/bridge/memory/exceptions/ScaleDuplicateAddressException");
			ctor0 = clazz.GetConstructor ("()V");
			ctor1 = clazz.GetConstructor ("(Ljava/lang/String;)V");
		}
	}
}
