namespace java.util {
    using Caffeine.Jni;

    /// <summary>
    /// Wraps a Java object known only as a java.util.EventListener.
    /// </summary>
    public sealed class EventListenerJNIImpl : java.lang.Object, EventListener {

        private static readonly JClass clazz = JClass.ForName("java/util/EventListener");

        public EventListenerJNIImpl(JObject other) : base(other) {
        }

        public static new JClass JClass {
            get { return clazz; }
        }
    }
}
