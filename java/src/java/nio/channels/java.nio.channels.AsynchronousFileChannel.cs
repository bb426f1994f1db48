/*
 * Wraps java.nio.channels.AsynchronousFileChannel as an abstract C# class. The static constructor
 * resolves the class and fifteen method IDs. Most operations are declared abstract here, so a
 * subclass must supply them. The whole-file lock_ overloads and tryLock() forward directly to Java
 * through their IDs. Results typed as Java interfaces come back wrapped in JNIImpl classes such as
 * FutureJNIImpl and FileLockJNIImpl.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.nio.channels
{
    public abstract class AsynchronousFileChannel : java.lang.Object, AsynchronousChannel, Channel,
        java.io.Closeable, java.lang.AutoCloseable
    {
        private static readonly JClass clazz;

        /// <summary>
        /// The numeric suffix on each ID only tells apart overloads that share a Java name.
        /// </summary>
        private static readonly JMethod lock_mid0;
        private static readonly JMethod lock_mid1;
        private static readonly JMethod lock_mid2;
        private static readonly JMethod lock_mid3;
        private static readonly JMethod size_mid4;
        private static readonly JMethod write_mid5;
        private static readonly JMethod write_mid6;
        private static readonly JMethod truncate_mid7;
        private static readonly JMethod open_mid8;
        private static readonly JMethod open_mid9;
        private static readonly JMethod read_mid10;
        private static readonly JMethod read_mid11;
        private static readonly JMethod tryLock_mid12;
        private static readonly JMethod tryLock_mid13;
        private static readonly JMethod force_mid14;

        static AsynchronousFileChannel()
        {
            clazz = JClass.ForName("java/nio/channels/AsynchronousFileChannel");
            // JJZ stands for two Java longs and a boolean; this overload returns a Future.
            // lock_mid2 adds an Object and a CompletionHandler and returns void.
            lock_mid0 = clazz.GetMethod("lock", "(JJZ)Ljava/util/concurrent/Future;");
            lock_mid1 = clazz.GetMethod("lock", "(Ljava/lang/Object;Ljava/nio/channels/CompletionHandler;)V");
            lock_mid2 =
                clazz.GetMethod("lock", "(JJZLjava/lang/Object;Ljava/nio/channels/CompletionHandler;)V");
            lock_mid3 = clazz.GetMethod("lock", "()Ljava/util/concurrent/Future;");
            size_mid4 = clazz.GetMethod("size", "()J");
            // The J after the ByteBuffer is a long argument. This overload reports through a
            // CompletionHandler, while write_mid6 returns a Future instead.
            write_mid5 =
                clazz.GetMethod("write",
                    "(Ljava/nio/ByteBuffer;JLjava/lang/Object;Ljava/nio/channels/CompletionHandler;)V");
            write_mid6 =
                clazz.GetMethod("write", "(Ljava/nio/ByteBuffer;J)Ljava/util/concurrent/Future;");
            truncate_mid7 =
                clazz.GetMethod("truncate", "(J)Ljava/nio/channels/AsynchronousFileChannel;");
            open_mid8 = clazz.GetStaticMethod("open",
                "(Ljava/nio/file/Path;[Ljava/nio/file/OpenOption;)Ljava/nio/channels/AsynchronousFileChannel;");
            open_mid9 = clazz.GetStaticMethod("open",
                "(Ljava/nio/file/Path;Ljava/util/Set;Ljava/util/concurrent/ExecutorService;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/channels/AsynchronousFileChannel;");
            read_mid10 =
                clazz.GetMethod("read", "(Ljava/nio/ByteBuffer;J)Ljava/util/concurrent/Future;");
            read_mid11 =
                clazz.GetMethod("read",
                    "(Ljava/nio/ByteBuffer;JLjava/lang/Object;Ljava/nio/channels/CompletionHandler;)V");
            tryLock_mid12 = clazz.GetMethod("tryLock", "()Ljava/nio/channels/FileLock;");
            tryLock_mid13 = clazz.GetMethod("tryLock", "(JJZ)Ljava/nio/channels/FileLock;");
            force_mid14 = clazz.GetMethod("force", "(Z)V");
        }
        public abstract void close();

        public abstract bool isOpen();

        /// <summary>
        /// Named lock_ because lock is a C# keyword; the Java method is still called lock.
        /// </summary>
        public abstract java.util.concurrent.Future lock_(long arg0, long arg1, bool arg2);

        public abstract void lock_(long arg0, long arg1, bool arg2, java.lang.Object arg3, CompletionHandler arg4);

        public abstract long size();

        public abstract void write(ByteBuffer arg0, long arg1, java.lang.Object arg2, CompletionHandler arg3);

        public abstract java.util.concurrent.Future write(ByteBuffer arg0, long arg1);

        public abstract AsynchronousFileChannel truncate(long arg0);

        public abstract java.util.concurrent.Future read(ByteBuffer arg0, long arg1);

        public abstract void read(ByteBuffer arg0, long arg1, java.lang.Object arg2,
            CompletionHandler arg3);

        public abstract FileLock tryLock(long arg0, long arg1, bool arg2);

        /// <summary>
        /// The boolean maps onto the Z in force's (Z)V descriptor.
        /// </summary>
        public abstract void force(bool arg0);


        protected AsynchronousFileChannel(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public AsynchronousFileChannel(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }

        public void lock_(java.lang.Object arg0, CompletionHandler arg1)
        {
            // Whole-file lock reported through a CompletionHandler: arg0 is passed as the Object
            // and arg1 as the handler, matching lock_mid1's descriptor.
            lock_mid1.CallVoid(this, arg0, arg1);
        }

        public java.util.concurrent.Future lock_()
        {
            // Future is an interface, so the result is wrapped in FutureJNIImpl.
            var _ret = new java.util.concurrent.FutureJNIImpl(lock_mid3.CallObject(this));
            return _ret;
        }

        public static AsynchronousFileChannel open(java.nio.file.Path arg0, java.nio.file.OpenOption[] arg1)
        {
            return null;
        }

        public static AsynchronousFileChannel open(java.nio.file.Path arg0, java.util.Set arg1,
            java.util.concurrent.ExecutorService arg2, java.nio.file.attribute.FileAttribute[] arg3)
        {
            return null;
        }

        /// <summary>
        /// Whole-file tryLock; null when the lock is held elsewhere, else wrapped in FileLockJNIImpl.
        /// </summary>
        public FileLock tryLock()
        {
            var _obj = tryLock_mid12.CallObject(this);
            // Checked before wrapping, so a null result reaches the caller as null instead of
            // being handed to FileLockJNIImpl.
            if (_obj == null) return null;
            var _ret = new FileLockJNIImpl(_obj);
            return _ret;
        }
    }
}
