/*
 * Gives C# access to any Java object that implements WatchKey. The method handles are resolved on
 * the interface java/nio/file/WatchKey rather than on a concrete class, so each call reaches
 * whichever implementation the wrapped object has. Returned references are wrapped in the
 * interface wrapper types ListJNIImpl and WatchableJNIImpl.
 */
using Caffeine.Jni;
using java.util;
namespace java.nio.file {
    public sealed class WatchKeyJNIImpl : java.lang.Object, WatchKey {
        private static readonly JClass clazz;
        private static readonly JMethod reset_mid0;
        private static readonly JMethod isValid_mid1;
        private static readonly JMethod cancel_mid2;
        private static readonly JMethod pollEvents_mid3;
        private static readonly JMethod watchable_mid4;
        static WatchKeyJNIImpl() {
            clazz = JClass.ForName("java/nio/file/WatchKey");
            reset_mid0 = clazz.GetMethod("reset", "()Z");
            isValid_mid1 = clazz.GetMethod("isValid", "()Z");
            cancel_mid2 = clazz.GetMethod("cancel", "()V");
            pollEvents_mid3 = clazz.GetMethod("pollEvents", "()Ljava/util/List;");
            watchable_mid4 = clazz.GetMethod("watchable", "()Ljava/nio/file/Watchable;");
        }
        /// <summary>
        /// This is the only constructor, so an instance must wrap a Java reference obtained
        /// elsewhere. No constructor handle is looked up, so a key cannot be built from C#.
        /// </summary>
        public WatchKeyJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public bool reset() {
            bool ret = reset_mid0.CallBoolean(this);
            return ret;
        }
        public bool isValid() {
            bool ret = isValid_mid1.CallBoolean(this);
            return ret;
        }
        public void cancel() {
            cancel_mid2.CallVoid(this);
        }
        /// <summary>
        /// The events come back as a java.util.List wrapper, and its elements are not converted to
        /// any C# event type.
        /// </summary>
        public List pollEvents() {
            List ret = new ListJNIImpl(pollEvents_mid3.CallObject(this));
            return ret;
        }
        public Watchable watchable() {
            Watchable ret = new WatchableJNIImpl(watchable_mid4.CallObject(this));
            return ret;
        }
    }
}
