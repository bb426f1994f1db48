/*
 * Lets C# code call completed and failed on a Java CompletionHandler object: both method IDs are
 * resolved once from the interface, and each call passes the wrapped handler as the receiver,
 * along with the two arguments.
 */
using Caffeine.Jni;
using java.lang;

namespace java.nio.channels {
	public sealed class CompletionHandlerJNIImpl : Object, CompletionHandler {
		private static readonly JClass clazz;
		private static readonly JMethod completed_mid0;
		private static readonly JMethod failed_mid1;
		
		static CompletionHandlerJNIImpl () {
			clazz = JClass.ForName ("java/nio/channels/CompletionHandler");
			// Java generics are erased, so both signatures take java.lang.Object where Java source
			// has type parameters.
			completed_mid0 = clazz.GetMethod ("completed", "(Ljava/lang/Object;Ljava/lang/Object;)V");
			failed_mid1 = clazz.GetMethod ("failed", "(Ljava/lang/Throwable;Ljava/lang/Object;)V");
		}
		
		public CompletionHandlerJNIImpl (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }

		public void completed (Object arg0, Object arg1) => completed_mid0.CallVoid ((JObject) this, arg0, arg1);
		
		/// <summary>
		/// The Throwable wrapper and the attachment are passed as the two Java arguments.
		/// </summary>
		public void failed (Throwable arg0, Object arg1) => failed_mid1.CallVoid ((JObject) this, arg0, arg1);
	}
}
