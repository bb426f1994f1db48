/*
 * Exposes a Java ReentrantReadWriteLock and its read and write locks to C# code. The outer class
 * creates or wraps the Java lock and offers its queries. readLock and writeLock wrap the lock
 * objects that the Java side hands out in the nested ReadLock and WriteLock classes. Each class
 * resolves its Java class and method handles once in its static constructor, and all locking state
 * lives in the JVM. Holds belong to the calling thread, so lock_ and unlock must be paired on the
 * same thread.
 */
using System;
using Caffeine.Jni;

namespace java.util.concurrent.locks {
	public class ReentrantReadWriteLock : java.lang.Object, java.util.concurrent.locks.ReadWriteLock, java.io.Serializable {

		private static readonly JClass clazz;

		public static JClass JClass { get { return clazz; } }

		/// <summary>
		/// Shared lock: many threads may hold it at once, as long as no other thread holds the
		/// write lock.
		/// </summary>
		public class ReadLock : java.lang.Object, java.util.concurrent.locks.Lock, java.io.Serializable {

			private static readonly JClass clazz;

			public static JClass JClass { get { return clazz; } }

			protected ReadLock(JConstructor ctr, params object[] args) : base(ctr, args) {}

			public ReadLock(JObject other) : base(other) {}

			/// <summary>
			/// Named lock_ because lock is a C# keyword. It blocks the calling thread until the
			/// read lock is acquired.
			/// </summary>
			public virtual void lock_() {
				lock_mid0.CallVoid(this);
			}
			/// <summary>
			/// Releases one hold. The Java side throws IllegalMonitorStateException if the calling
			/// thread holds no read lock.
			/// </summary>
			public virtual void unlock() {
				unlock_mid1.CallVoid(this);
			}
			/// <summary>
			/// The long is sent as a Java long (J in the descriptor) and counted in the TimeUnit's
			/// units; for example, 500 with MILLISECONDS waits up to half a second. Returns false
			/// if the lock is not acquired in time.
			/// </summary>
			public virtual bool tryLock(long arg0, java.util.concurrent.TimeUnit arg1) {
				var ret = tryLock_mid2.CallBoolean(this, arg0, arg1);
				return ret;
			}
			/// <summary>
			/// Takes the lock at once if no other thread holds the write lock, even on a fair lock
			/// with waiting threads. Otherwise it returns false without waiting.
			/// </summary>
			public virtual bool tryLock() {
				var ret = tryLock_mid3.CallBoolean(this);
				return ret;
			}
			public virtual void lockInterruptibly() {
				lockInterruptibly_mid4.CallVoid(this);
			}
			/// <summary>
			/// The Java ReadLock does not support conditions and throws
			/// UnsupportedOperationException here.
			/// </summary>
			public virtual java.util.concurrent.locks.Condition newCondition() {
				var ret = new java.util.concurrent.locks.ConditionJNIImpl(newCondition_mid5.CallObject(this));
				return ret;
			}
			public override java.lang.String toString() {
				var ret = new java.lang.String(toString_mid6.CallObject(this));
				return ret;
			}

			private static readonly JMethod lock_mid0;
			private static readonly JMethod unlock_mid1;
			private static readonly JMethod tryLock_mid2;
			private static readonly JMethod tryLock_mid3;
			private static readonly JMethod lockInterruptibly_mid4;
			private static readonly JMethod newCondition_mid5;
			private static readonly JMethod toString_mid6;

			static ReadLock() {
				clazz = JClass.ForName("java/util/concurrent/locks/ReentrantReadWriteLock$ReadLock");
				lock_mid0 = clazz.GetMethod("lock", "()V");
				unlock_mid1 = clazz.GetMethod("unlock", "()V");
				tryLock_mid2 = clazz.GetMethod("tryLock", "(JLjava/util/concurrent/TimeUnit;)Z");
				tryLock_mid3 = clazz.GetMethod("tryLock", "()Z");
				lockInterruptibly_mid4 = clazz.GetMethod("lockInterruptibly", "()V");
				newCondition_mid5 = clazz.GetMethod("newCondition", "()Ljava/util/concurrent/locks/Condition;");
				toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			}
		}

		/// <summary>
		/// Exclusive lock, granted only while no read holds exist. A thread holding only the read
		/// lock that calls lock_ here waits forever, because its own read hold blocks it.
		/// </summary>
		public class WriteLock : java.lang.Object, java.util.concurrent.locks.Lock, java.io.Serializable {

			private static readonly JClass clazz;

			public static JClass JClass { get { return clazz; } }

			protected WriteLock(JConstructor ctr, params object[] args) : base(ctr, args) {}

			public WriteLock(JObject other) : base(other) {}

			public virtual void lock_() {
				lock_mid0.CallVoid(this);
			}
			public virtual void unlock() {
				unlock_mid1.CallVoid(this);
			}
			public virtual bool tryLock(long arg0, java.util.concurrent.TimeUnit arg1) {
				var ret = tryLock_mid2.CallBoolean(this, arg0, arg1);
				return ret;
			}
			public virtual bool tryLock() {
				var ret = tryLock_mid3.CallBoolean(this);
				return ret;
			}
			/// <summary>
			/// Counts the calling thread's reentrant holds on the write lock. For example, two
			/// lock_ calls and one unlock leave 1, while other threads see 0.
			/// </summary>
			public virtual int getHoldCount() {
				var ret = getHoldCount_mid4.CallInt(this);
				return ret;
			}
			public virtual bool isHeldByCurrentThread() {
				var ret = isHeldByCurrentThread_mid5.CallBoolean(this);
				return ret;
			}
			public virtual void lockInterruptibly() {
				lockInterruptibly_mid6.CallVoid(this);
			}
			/// <summary>
			/// Await and signal on a condition from this lock require the calling thread to hold
			/// the write lock.
			/// </summary>
			public virtual java.util.concurrent.locks.Condition newCondition() {
				var ret = new java.util.concurrent.locks.ConditionJNIImpl(newCondition_mid7.CallObject(this));
				return ret;
			}
			public override java.lang.String toString() {
				var ret = new java.lang.String(toString_mid8.CallObject(this));
				return ret;
			}

			private static readonly JMethod lock_mid0;
			private static readonly JMethod unlock_mid1;
			private static readonly JMethod tryLock_mid2;
			private static readonly JMethod tryLock_mid3;
			private static readonly JMethod getHoldCount_mid4;
			private static readonly JMethod isHeldByCurrentThread_mid5;
			private static readonly JMethod lockInterruptibly_mid6;
			private static readonly JMethod newCondition_mid7;
			private static readonly JMethod toString_mid8;

			static WriteLock() {
				clazz = JClass.ForName("java/util/concurrent/locks/ReentrantReadWriteLock$WriteLock");
				lock_mid0 = clazz.GetMethod("lock", "()V");
				unlock_mid1 = clazz.GetMethod("unlock", "()V");
				tryLock_mid2 = clazz.GetMethod("tryLock", "(JLjava/util/concurrent/TimeUnit;)Z");
				tryLock_mid3 = clazz.GetMethod("tryLock", "()Z");
				getHoldCount_mid4 = clazz.GetMethod("getHoldCount", "()I");
				isHeldByCurrentThread_mid5 = clazz.GetMethod("isHeldByCurrentThread", "()Z");
				lockInterruptibly_mid6 = clazz.GetMethod("lockInterruptibly", "()V");
				newCondition_mid7 = clazz.GetMethod("newCondition", "()Ljava/util/concurrent/locks/Condition;");
				toString_mid8 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			}
		}

		/// <summary>
		/// Creates a Java lock with the default non-fair ordering. The boolean overload passes true
		/// for fair ordering, where the longest-waiting thread is served first.
		/// </summary>
		public ReentrantReadWriteLock() : base(ctor0) {}
		public ReentrantReadWriteLock(bool arg0) : base(ctor1, arg0) {}

		protected ReentrantReadWriteLock(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public ReentrantReadWriteLock(JObject other) : base(other) {}

		/// <summary>
		/// This and the other queue queries can change as soon as they return, so they suit
		/// monitoring, not synchronization.
		/// </summary>
		public int getQueueLength() {
			var ret = getQueueLength_mid0.CallInt(this);
			return ret;
		}
		/// <summary>
		/// The Condition must come from this lock's write lock, and the calling thread must hold
		/// the write lock, or the Java side throws.
		/// </summary>
		public virtual int getWaitQueueLength(java.util.concurrent.locks.Condition arg0) {
			var ret = getWaitQueueLength_mid1.CallInt(this, arg0);
			return ret;
		}
		/// <summary>
		/// A null thread makes the Java side throw NullPointerException.
		/// </summary>
		public bool hasQueuedThread(java.lang.Thread arg0) {
			var ret = hasQueuedThread_mid2.CallBoolean(this, arg0);
			return ret;
		}
		public bool hasQueuedThreads() {
			var ret = hasQueuedThreads_mid3.CallBoolean(this);
			return ret;
		}
		public virtual bool hasWaiters(java.util.concurrent.locks.Condition arg0) {
			var ret = hasWaiters_mid4.CallBoolean(this, arg0);
			return ret;
		}
		public bool isFair() {
			var ret = isFair_mid5.CallBoolean(this);
			return ret;
		}
		/// <summary>
		/// Uses the lookup whose descriptor returns the concrete WriteLock type, which matches the
		/// wrapper built here. Each call makes a new C# wrapper, but the Java side returns the same
		/// write lock every time.
		/// </summary>
		public virtual java.util.concurrent.locks.Lock writeLock() {
			var ret = new java.util.concurrent.locks.ReentrantReadWriteLock.WriteLock(writeLock_mid7.CallObject(this));
			return ret;
		}
		/// <summary>
		/// Like writeLock, this uses the descriptor that returns the concrete ReadLock type.
		/// </summary>
		public virtual java.util.concurrent.locks.Lock readLock() {
			var ret = new java.util.concurrent.locks.ReentrantReadWriteLock.ReadLock(readLock_mid8.CallObject(this));
			return ret;
		}
		/// <summary>
		/// Counts holds by the calling thread only; for example, two read lock_ calls without an
		/// unlock give 2.
		/// </summary>
		public virtual int getReadHoldCount() {
			var ret = getReadHoldCount_mid10.CallInt(this);
			return ret;
		}
		/// <summary>
		/// Totals read holds over all threads, so threads holding 2 and 1 give 3. The Java lock
		/// keeps this count in 16 bits, and going past 65535 holds makes it throw an Error.
		/// </summary>
		public virtual int getReadLockCount() {
			var ret = getReadLockCount_mid11.CallInt(this);
			return ret;
		}
		/// <summary>
		/// Counts only the calling thread's write holds, while isWriteLocked tells whether any
		/// thread holds the write lock.
		/// </summary>
		public virtual int getWriteHoldCount() {
			var ret = getWriteHoldCount_mid12.CallInt(this);
			return ret;
		}
		public virtual bool isWriteLocked() {
			var ret = isWriteLocked_mid13.CallBoolean(this);
			return ret;
		}
		public virtual bool isWriteLockedByCurrentThread() {
			var ret = isWriteLockedByCurrentThread_mid14.CallBoolean(this);
			return ret;
		}
		public override java.lang.String toString() {
			var ret = new java.lang.String(toString_mid15.CallObject(this));
			return ret;
		}

		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JMethod getQueueLength_mid0;
		private static readonly JMethod getWaitQueueLength_mid1;
		private static readonly JMethod hasQueuedThread_mid2;
		private static readonly JMethod hasQueuedThreads_mid3;
		private static readonly JMethod hasWaiters_mid4;
		private static readonly JMethod isFair_mid5;
		private static readonly JMethod writeLock_mid6;
		private static readonly JMethod writeLock_mid7;
		private static readonly JMethod readLock_mid8;
		private static readonly JMethod readLock_mid9;
		private static readonly JMethod getReadHoldCount_mid10;
		private static readonly JMethod getReadLockCount_mid11;
		private static readonly JMethod getWriteHoldCount_mid12;
		private static readonly JMethod isWriteLocked_mid13;
		private static readonly JMethod isWriteLockedByCurrentThread_mid14;
		private static readonly JMethod toString_mid15;

		static ReentrantReadWriteLock() {
			clazz = JClass.ForName("java/util/concurrent/locks/ReentrantReadWriteLock");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Z)V");
			getQueueLength_mid0 = clazz.GetMethod("getQueueLength", "()I");
			getWaitQueueLength_mid1 = clazz.GetMethod("getWaitQueueLength", "(Ljava/util/concurrent/locks/Condition;)I");
			hasQueuedThread_mid2 = clazz.GetMethod("hasQueuedThread", "(Ljava/lang/Thread;)Z");
			hasQueuedThreads_mid3 = clazz.GetMethod("hasQueuedThreads", "()Z");
			hasWaiters_mid4 = clazz.GetMethod("hasWaiters", "(Ljava/util/concurrent/locks/Condition;)Z");
			isFair_mid5 = clazz.GetMethod("isFair", "()Z");
			writeLock_mid6 = clazz.GetMethod("writeLock", "()Ljava/util/concurrent/locks/Lock;");
			writeLock_mid7 = clazz.GetMethod("writeLock", "()Ljava/util/concurrent/locks/ReentrantReadWriteLock$WriteLock;");
			readLock_mid8 = clazz.GetMethod("readLock", "()Ljava/util/concurrent/locks/ReentrantReadWriteLock$ReadLock;");
			readLock_mid9 = clazz.GetMethod("readLock", "()Ljava/util/concurrent/locks/Lock;");
			getReadHoldCount_mid10 = clazz.GetMethod("getReadHoldCount", "()I");
			getReadLockCount_mid11 = clazz.GetMethod("getReadLockCount", "()I");
			getWriteHoldCount_mid12 = clazz.GetMethod("getWriteHoldCount", "()I");
			isWriteLocked_mid13 = clazz.GetMethod("isWriteLocked", "()Z");
			isWriteLockedByCurrentThread_mid14 = clazz.GetMethod("isWriteLockedByCurrentThread", "()Z");
			toString_mid15 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		}
	}
}
