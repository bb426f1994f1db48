using System;
using Caffeine;
using Caffeine.Jni;


namespace java.lang.ref_
{
    /// <summary>
    /// Reference queues, to which registered reference objects are appended by the
    /// garbage collector after the appropriate reachability changes are detected.
    /// </summary>

    public class ReferenceQueue : Object
    {
        /// <summary>
        /// The Java class for the ReferenceQueue class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The constructor of the ReferenceQueue class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The remove method of the ReferenceQueue class.
        /// </summary>
        private static readonly JMethod remove_mid0;

        /// <summary>
        /// The remove method of the ReferenceQueue class.
        /// </summary>
        private static readonly JMethod remove_mid1;

        /// <summary>
        /// The poll method of the ReferenceQueue class.
        /// </summary>
        private static readonly JMethod poll_mid2;

        /// <summary>
        /// Initializes the ReferenceQueue class.
        /// </summary>
        static ReferenceQueue()
        {
            // The static constructor runs once, before first use; if this class or any signature
            // is not found, the type fails to initialize and stays unusable for the rest of the
            // process.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/ref/ReferenceQueue");
            ctor0 = clazz.GetConstructor("()V");
            // The strings are JNI type signatures: "(J)" takes a Java long, the timeout in
            // milliseconds, and returns a java.lang.ref.Reference.
            remove_mid0 = clazz.GetMethod("remove", "(J)Ljava/lang/ref/Reference;");
            remove_mid1 = clazz.GetMethod("remove", "()Ljava/lang/ref/Reference;");
            // Unlike remove, poll does not block.
            poll_mid2 = clazz.GetMethod("poll", "()Ljava/lang/ref/Reference;");
        }

        /// <summary>
        /// Constructs an instance of the ReferenceQueue class.
        /// </summary>

        public ReferenceQueue() : base(ctor0, new object[0])
        {
        }

        /// <summary>
        /// Constructs an instance of the ReferenceQueue class.
        /// </summary>

        protected ReferenceQueue(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the ReferenceQueue class.
        /// </summary>

        public ReferenceQueue(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Gets the JClass for the class.
        /// </summary>

        public static JClass JClass {
            get {
                // Exposes the cached class handle so other wrappers can test or build instances
                // without looking the class up again.
                return clazz;
            }
        }

        /// <summary>
        /// Removes the next reference object in this queue, blocking until either one becomes
        /// available or the given timeout period expires.
        /// </summary>

        public virtual Reference remove(long arg0)
        {
            // The result is always wrapped in a new object, so this method never returns null; a
            // timeout with nothing queued must be detected through the wrapped handle.
            Reference ret = new ReferenceJNIImpl(remove_mid0.CallObject(this, arg0));
            return ret;
        }

        /// <summary>
        /// Removes the next reference object in this queue, blocking until one becomes
        /// available.
        /// </summary>

        public virtual Reference remove()
        {
            // Blocks the calling thread inside the Java call until a reference is queued.
            Reference ret = new ReferenceJNIImpl(remove_mid1.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Polls this queue to see if a reference object is available.
        /// </summary>

        public virtual Reference poll()
        {
            // Also never returns null here, even when the queue is empty.
            Reference ret = new ReferenceJNIImpl(poll_mid2.CallObject(this));
            return ret;
        }
    }
}
