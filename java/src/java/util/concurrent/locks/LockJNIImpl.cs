/*
 * Holds two sealed wrappers for the Java Lock and Condition interfaces. Each wraps an existing
 * Java object and resolves its method handles on the interface, so calls reach the wrapped
 * implementation. Lock.newCondition connects the two by wrapping its result in ConditionJNIImpl.
 */
using Caffeine;
using Caffeine.Jni;
using java.util.concurrent;

namespace java.util.concurrent.locks {
	public sealed class LockJNIImpl : java.lang.Object, Lock {
		private static readonly JClass clazz;
		private static readonly JMethod lock_mid0;
		private static readonly JMethod unlock_mid1;
		private static readonly JMethod tryLock_mid2;
		private static readonly JMethod tryLock_mid3;
		private static readonly JMethod lockInterruptibly_mid4;
		private static readonly JMethod newCondition_mid5;
		public LockJNIImpl(JObject other) : base(other) {}
		public static JClass JClass {
			get { return clazz; }
		}
		/// <summary>
		/// Named with a trailing underscore because lock is a C# keyword. It still calls the Java
		/// method named lock.
		/// </summary>
		public void lock_() {
			lock_mid0.CallVoid(this);
		}
		public void unlock() {
			unlock_mid1.CallVoid(this);
		}
		/// <summary>
		/// Passes the wait time as a Java long with its TimeUnit, and returns the Java boolean
		/// result unchanged.
		/// </summary>
		public bool tryLock(long arg0, TimeUnit arg1) {
			return tryLock_mid2.CallBoolean(this, arg0, arg1);
		}
		public bool tryLock() {
			return tryLock_mid3.CallBoolean(this);
		}
		public void lockInterruptibly() {
			lockInterruptibly_mid4.CallVoid(this);
		}
		/// <summary>
		/// The returned Condition reference is wrapped in ConditionJNIImpl, which is defined below.
		/// </summary>
		public Condition newCondition() {
			return new ConditionJNIImpl(newCondition_mid5.CallObject(this));
		}
		static LockJNIImpl() {
			// The handles come from the Lock interface, so they work for any Java object that
			// implements it.
			clazz = JClass.ForName("java/util/concurrent/locks/Lock");
			lock_mid0 = clazz.GetMethod("lock", "()V");
			unlock_mid1 = clazz.GetMethod("unlock", "()V");
			tryLock_mid2 = clazz.GetMethod("tryLock", "(JLjava/util/concurrent/TimeUnit;)Z");
			tryLock_mid3 = clazz.GetMethod("tryLock", "()Z");
			lockInterruptibly_mid4 = clazz.GetMethod("lockInterruptibly", "()V");
			newCondition_mid5 = clazz.GetMethod("newCondition", "()Ljava/util/concurrent/locks/Condition;");
		}
	}
	/// <summary>
	/// Wraps an existing Java Condition object, usually one obtained from LockJNIImpl.newCondition.
	/// </summary>
	public sealed class ConditionJNIImpl : java.lang.Object, Condition {
		private static readonly JClass clazz;
		private static readonly JMethod await_mid0;
		private static readonly JMethod await_mid1;
		private static readonly JMethod signal_mid2;
		private static readonly JMethod signalAll_mid3;
		private static readonly JMethod awaitNanos_mid4;
		private static readonly JMethod awaitUninterruptibly_mid5;
		private static readonly JMethod awaitUntil_mid6;
		public ConditionJNIImpl(JObject other) : base(other) {}
		public static JClass JClass {
			get { return clazz; }
		}
		/// <summary>
		/// The @ prefix lets the C# member use the name await while the call still targets Java's
		/// await.
		/// </summary>
		public bool @await(long arg0, TimeUnit arg1) {
			return await_mid0.CallBoolean(this, arg0, arg1);
		}
		public void @await() {
			await_mid1.CallVoid(this);
		}
		public void signal() {
			signal_mid2.CallVoid(this);
		}
		public void signalAll() {
			signalAll_mid3.CallVoid(this);
		}
		/// <summary>
		/// Returns the Java long from awaitNanos unchanged, under the "(J)J" descriptor.
		/// </summary>
		public long awaitNanos(long arg0) {
			return awaitNanos_mid4.CallLong(this, arg0);
		}
		public void awaitUninterruptibly() {
			awaitUninterruptibly_mid5.CallVoid(this);
		}
		/// <summary>
		/// arg0 is passed as the java.util.Date object named in the "(Ljava/util/Date;)Z"
		/// descriptor.
		/// </summary>
		public bool awaitUntil(Date arg0) {
			return awaitUntil_mid6.CallBoolean(this, arg0);
		}
		static ConditionJNIImpl() {
			// The handles come from the Condition interface, so they dispatch to the wrapped
			// implementation.
			clazz = JClass.ForName("java/util/concurrent/locks/Condition");
			await_mid0 = clazz.GetMethod("await", "(JLjava/util/concurrent/TimeUnit;)Z");
			await_mid1 = clazz.GetMethod("await", "()V");
			signal_mid2 = clazz.GetMethod("signal", "()V");
			signalAll_mid3 = clazz.GetMethod("signalAll", "()V");
			awaitNanos_mid4 = clazz.GetMethod("awaitNanos", "(J)J");
			awaitUninterruptibly_mid5 = clazz.GetMethod("awaitUninterruptibly", "()V");
			awaitUntil_mid6 = clazz.GetMethod("awaitUntil", "(Ljava/util/Date;)Z");
		}
	}
}
