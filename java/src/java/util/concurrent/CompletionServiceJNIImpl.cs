/*
 * Wraps an existing Java CompletionService object: only the JObject constructor exists, so this
 * type never creates one. Method handles are resolved on the interface, so calls dispatch to
 * whichever implementation the wrapped object is. Every returned Future reference is wrapped in a
 * FutureJNIImpl.
 */
using Caffeine;
using Caffeine.Jni;

namespace java.util.concurrent {
	public sealed class CompletionServiceJNIImpl : java.lang.Object, CompletionService {
		private static readonly JClass clazz;
		private static readonly JMethod poll_mid0;
		private static readonly JMethod poll_mid1;
		private static readonly JMethod take_mid2;
		private static readonly JMethod submit_mid3;
		private static readonly JMethod submit_mid4;
		public CompletionServiceJNIImpl(JObject other) : base(other) {}
		public static JClass JClass {
			get { return clazz; }
		}
		/// <summary>
		/// The timeout goes as a Java long ("J" in the descriptor), followed by the TimeUnit object
		/// that gives its unit.
		/// </summary>
		public Future poll(long arg0, TimeUnit arg1) {
			return new FutureJNIImpl(poll_mid0.CallObject(this, arg0, arg1));
		}
		public Future poll() {
			return new FutureJNIImpl(poll_mid1.CallObject(this));
		}
		public Future take() {
			return new FutureJNIImpl(take_mid2.CallObject(this));
		}
		public Future submit(java.lang.Runnable arg0, java.lang.Object arg1) {
			// arg1 is passed straight through as the second Java argument, matching the
			// Runnable-then-Object descriptor.
			return new FutureJNIImpl(submit_mid3.CallObject(this, arg0, arg1));
		}
		public Future submit(Callable arg0) {
			return new FutureJNIImpl(submit_mid4.CallObject(this, arg0));
		}
		static CompletionServiceJNIImpl() {
			// The lookup uses the interface name, not this wrapper's name, because the wrapper
			// implements the interface rather than a Java class of its own.
			clazz = JClass.ForName("java/util/concurrent/CompletionService");
			poll_mid0 = clazz.GetMethod("poll", "(JLjava/util/concurrent/TimeUnit;)Ljava/util/concurrent/Future;");
			poll_mid1 = clazz.GetMethod("poll", "()Ljava/util/concurrent/Future;");
			take_mid2 = clazz.GetMethod("take", "()Ljava/util/concurrent/Future;");
			submit_mid3 = clazz.GetMethod("submit", "(Ljava/lang/Runnable;Ljava/lang/Object;)Ljava/util/concurrent/Future;");
			submit_mid4 = clazz.GetMethod("submit", "(Ljava/util/concurrent/Callable;)Ljava/util/concurrent/Future;");
		}
	}
}
