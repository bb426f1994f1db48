using c = Caffeine.Jni.JClass;
namespace java.util.concurrent.locks
{
    /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/locks/ReadWriteLock.html">the official Android API</a>.</summary> */
    public sealed class ReadWriteLockJNIImpl : java.lang.Object, java.util.concurrent.locks.ReadWriteLock
    {
        /** <summary>The native class handle for ReadWriteLock.</summary> */
        private static readonly Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/locks/ReadWriteLock");

        /** <summary>The class reference for ReadWriteLock.</summary> */
        public static new Caffeine.Jni.JClass JClass
        {
            // The getter returns the ReadWriteLock interface handle cached in clazz.
            get
            {
                return clazz;
            }
        }

        /** <summary>The handle for the method of <see cref="ReadWriteLock"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod writeLock_mid0 = clazz.GetMethod("writeLock", "()Ljava/util/concurrent/locks/Lock;");
        /** <summary>The handle for the method of <see cref="ReadWriteLock"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod readLock_mid1 = clazz.GetMethod("readLock", "()Ljava/util/concurrent/locks/Lock;");

        /** <summary>The constructor provided for internal use by the library.</summary> */
        public ReadWriteLockJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {

        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/locks/ReadWriteLock.html#writeLock()">the official Android API</a>.</summary> */
        public java.util.concurrent.locks.Lock writeLock()
        {
            // Lock is an interface, so the returned reference is wrapped in LockJNIImpl. Each call
            // creates a new wrapper, even if the VM hands back the same lock object.
            return new java.util.concurrent.locks.LockJNIImpl(writeLock_mid0.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/locks/ReadWriteLock.html#readLock()">the official Android API</a>.</summary> */
        public java.util.concurrent.locks.Lock readLock()
        {
            // The read lock is wrapped the same way as writeLock. The two handles differ only in
            // the method name they were looked up with.
            return new java.util.concurrent.locks.LockJNIImpl(readLock_mid1.CallObject(this));
        }
    }
}
