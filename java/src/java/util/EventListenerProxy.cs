/*
 * Abstract C# base for Java listener proxies. It binds the Java EventListenerProxy constructor
 * that takes the listener, and lets callers read that listener back.
 */
namespace java.util {
    using System;
    
    
    public abstract class EventListenerProxy : java.lang.Object, java.util.EventListener {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        static EventListenerProxy() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/EventListenerProxy");
            ctor0 = clazz.GetConstructor("(Ljava/util/EventListener;)V");
            getListener_mid0 = clazz.GetMethod("getListener", "()Ljava/util/EventListener;");
        }
        
        /// <summary>
        /// Because the class is abstract, this constructor runs only through a derived wrapper. It
        /// builds the Java object from ctor0, with arg0 as the wrapped listener.
        /// </summary>
        public EventListenerProxy(java.util.EventListener arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        protected EventListenerProxy(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public EventListenerProxy(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual java.util.EventListener getListener() {
            // The listener is returned as a new generic EventListenerJNIImpl wrapper, never the
            // original C# object passed to the constructor.
            java.util.EventListenerJNIImpl __return_val = new java.util.EventListenerJNIImpl(getListener_mid0.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getListener_mid0;
    }
}
