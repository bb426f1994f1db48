/*
 * A sealed concrete C# type that wraps an existing Java AbstractOwnableSynchronizer reference. Its
 * only constructor takes that reference and never creates a Java object.
 */
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

namespace java.util.concurrent.locks
{
    public sealed class AbstractOwnableSynchronizerJNIImpl : AbstractOwnableSynchronizer
    {
        private static readonly JClass clazz;

#pragma warning disable 612

        static AbstractOwnableSynchronizerJNIImpl()
        {
            clazz = JClass.ForName("java/util/concurrent/locks/AbstractOwnableSynchronizer");
        }

#pragma warning restore 612

        public AbstractOwnableSynchronizerJNIImpl(JObject other) : base(other) {}
    }
}
