/*
 * Wraps the Java AbstractOwnableSynchronizer base class so that synchronizer wrappers can derive
 * from it; it resolves only the class handle in its static constructor and offers constructors for
 * creating a new object or wrapping an existing reference.
 */
using System;
namespace java.util.concurrent.locks
{
    public abstract class AbstractOwnableSynchronizer : java.lang.Object, java.io.Serializable
    {
        private static readonly Caffeine.Jni.JClass clazz;


        static AbstractOwnableSynchronizer()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/locks/AbstractOwnableSynchronizer");
        }

        protected AbstractOwnableSynchronizer(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public AbstractOwnableSynchronizer(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
